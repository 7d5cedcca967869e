' Used by its caller (sctlNastaveniImportuStavuSkladu, supplier GORECKI): the settings of the Gorecki
' stock-level import, kept by NETCore.Partneri.Dodavatel.StavySkladu.Gorecki (SET_ID 810-812).
Namespace Setting.Forms
    ''' <summary>
    ''' Dialog built entirely in code. It reads the stored values when created and writes them back
    ''' only through OK.
    ''' </summary>
    Public Class SetGorecki
        Inherits System.Windows.Forms.Form

        Private chkPouzivat As New CheckBox
        Private txtSoubor As New TextBox
        Private nmIDKarty As New NumericUpDown
        Private WithEvents btnVyber As New Button
        Private WithEvents btnOK As New Button
        Private WithEvents btnStorno As New Button

        Public Sub New()
            Me.Text = "Import stavů skladu - GORECKI"
            Me.Size = New Size(520, 210)
            Me.StartPosition = FormStartPosition.CenterParent
            chkPouzivat.Text = "Používat import stavů skladu"
            chkPouzivat.SetBounds(12, 12, 300, 22)
            Dim lblSoubor As New Label With {.Text = "Soubor pro import:"}
            lblSoubor.SetBounds(12, 44, 120, 20)
            txtSoubor.SetBounds(136, 42, 300, 22)
            btnVyber.Text = "..."
            btnVyber.SetBounds(442, 41, 40, 24)
            Dim lblKarta As New Label With {.Text = "ID karty dodavatele:"}
            lblKarta.SetBounds(12, 76, 120, 20)
            nmIDKarty.SetBounds(136, 74, 120, 22)
            ' The range runs from -1 to Integer.MaxValue, so CInt in Ulozit cannot overflow. If a
            ' stored ID is below -1, assigning it to Value in Nacist throws.
            nmIDKarty.Minimum = -1
            nmIDKarty.Maximum = Integer.MaxValue
            btnOK.Text = "OK"
            btnOK.SetBounds(300, 130, 88, 26)
            btnStorno.Text = "Storno"
            btnStorno.SetBounds(394, 130, 88, 26)
            Me.Controls.AddRange(New Control() {chkPouzivat, lblSoubor, txtSoubor, btnVyber, lblKarta, nmIDKarty, btnOK, btnStorno})
            ' Enter clicks OK (and so saves), and Esc clicks Storno.
            Me.AcceptButton = btnOK
            Me.CancelButton = btnStorno
            ' Loaded in the constructor, so the controls already hold the stored values when the
            ' dialog is shown.
            Nacist()
        End Sub

        Private Sub Nacist()
            chkPouzivat.Checked = NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.PouzivatImportStavuSkladu
            txtSoubor.Text = NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.FileJmenoSouboruProImport
            nmIDKarty.Value = NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.IDKartyGorecki
        End Sub

        Private Sub Ulozit()
            NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.PouzivatImportStavuSkladu = chkPouzivat.Checked
            NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.FileJmenoSouboruProImport = txtSoubor.Text
            ' DecimalPlaces stays at its default of 0, so the decimal Value converts to a whole
            ' number.
            NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.IDKartyGorecki = CInt(nmIDKarty.Value)
        End Sub

        Private Sub btnVyber_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVyber.Click
            Dim ofd As New OpenFileDialog
            ofd.Filter = "Všechny soubory (*.*)|*.*"
            ' The file name is copied only when the file dialog returns OK. Cancelling leaves the
            ' text as it was.
            If ofd.ShowDialog() = DialogResult.OK Then txtSoubor.Text = ofd.FileName
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            Ulozit()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub btnStorno_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStorno.Click
            ' Closes without calling Ulozit, so nothing changed in the dialog is stored.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub
    End Class
End Namespace
