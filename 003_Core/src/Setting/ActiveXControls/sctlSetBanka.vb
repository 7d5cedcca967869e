' Settings control that edits one folder path, the directory for bank statements, stored in
' SettingForBankaPokladnaUhrady. The constructor and LoadSetting copy the stored path into the
' text box, and SaveSetting writes the text box back. The Browse button only changes the text box,
' so the new path is not stored until SaveSetting runs.
Namespace Setting.ActiveXControls
Public Class sctlSetBanka

    Sub New()

        ' Toto volání je nutné pro potřeby Návrháře.
        InitializeComponent()

        ' Přidejte veškerou inicializaci za volání funkce InitializeComponent().
        Nacist()
    End Sub


    Public ReadOnly Property AllowSave As Boolean
        Get
            Return True
        End Get
    End Property

    Public Event SettingChange()


    Private iSettingChange As Boolean = False

    Public ReadOnly Property SettingChanged As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    Public Sub LoadSetting()
        Nacist()
    End Sub


    Public Sub SaveSetting()
        Ulozit()
    End Sub


    Private Sub Nacist()
        TxtAdrVypisy.Text = SettingForBankaPokladnaUhrady.AdresarProBankovniVypisy
    End Sub

    Private Sub Ulozit()
        SettingForBankaPokladnaUhrady.AdresarProBankovniVypisy = TxtAdrVypisy.Text
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Using fbd As New System.Windows.Forms.FolderBrowserDialog
        fbd.Description = Translator.LocalizedStringByKey("<LS:1047#>")
        ' Cancelling the dialog leaves the text box unchanged.
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtAdrVypisy.Text = fbd.SelectedPath
        End If
        End Using
    End Sub
End Class
End Namespace
