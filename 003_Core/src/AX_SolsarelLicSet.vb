''' <summary>
''' Copies the Solsarel licence and demo text from the shared settings into two text boxes with
''' LoadSetting, and writes the edited text back with SaveSetting.
''' </summary>
Public Class AX_SolsarelLicSet

#Region "Public Property"
    ''' <summary>
    ''' Always True, so callers may save at any time.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property
#End Region
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    
#Region "Public Methods"
    Public Sub LoadSetting()
        txtSolsarelLicence.Text = Setting.SettingForSolsarel.SolsarelLicence
        txtSolsarelDemoText.Text = Setting.SettingForSolsarel.SolsarelDemoText
        
    End Sub
    ''' <summary>
    ''' Overwrites both stored values with the box text as typed, without any checks.
    ''' </summary>
    Public Sub SaveSetting()
        Setting.SettingForSolsarel.SolsarelLicence = txtSolsarelLicence.Text
        Setting.SettingForSolsarel.SolsarelDemoText = txtSolsarelDemoText.Text
        
    End Sub
#End Region

   
End Class
