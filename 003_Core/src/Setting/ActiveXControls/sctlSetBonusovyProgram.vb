' Edits the bonus program settings. LoadSetting copies the stored values into the checkbox and
' three text boxes, and SaveSetting writes them back. SetTlacitka keeps the text boxes enabled
' only while the checkbox is checked.
Imports Core.NETCore

Namespace Setting.ActiveXControls
Public Class sctlSetBonusovyProgram

    Public Event SettingChange()
    Dim iSettingChange As Boolean = False

    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Reports iSettingChange, which starts as False.
    ''' </summary>
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    Public Sub LoadSetting()


        chkUseBonusovyProgram.Checked = (SettingForBonusovyProgram.PouzivatBonusovyProgram)
        txtHodnotaBoduFaktura.Text = SettingForBonusovyProgram.HodnotaBoduProFaktury
        txtHodnotaBoduDobropis.Text = SettingForBonusovyProgram.HodnotaBoduProDobropis
        txtHodnotaProZakaznika.Text = SettingForBonusovyProgram.HodnotaBoduPriPouziti
        ' The main trading currency's abbreviation labels all three values.
        lblMena1.Text = WorldRegions.Currency.Currency(Core.Setting.SettingForMenaKurz.HlavniObchodniMena).Zkratka
        lblMena2.Text = lblMena1.Text
        lblMena3.Text = lblMena1.Text


        ' Called directly because CheckedChanged fires only when the loaded value differs from the
        ' checkbox's current state.
        SetTlacitka()
    End Sub


    ''' <summary>
    ''' Each text goes through Database.cSysnum before being stored. Values are saved even while
    ''' their boxes are disabled.
    ''' </summary>
    Public Sub SaveSetting()

        SettingForBonusovyProgram.PouzivatBonusovyProgram = chkUseBonusovyProgram.Checked
        SettingForBonusovyProgram.HodnotaBoduProFaktury = Database.cSysnum(txtHodnotaBoduFaktura.Text)
        SettingForBonusovyProgram.HodnotaBoduProDobropis = Database.cSysnum(txtHodnotaBoduDobropis.Text)
        SettingForBonusovyProgram.HodnotaBoduPriPouziti = Database.cSysnum(txtHodnotaProZakaznika.Text)

    End Sub

    ''' <summary>
    ''' Enabled state of the three value boxes follows the checkbox, so unchecked means all three
    ''' are locked.
    ''' </summary>
    Private Sub SetTlacitka()
        Dim lPouzit As Boolean = chkUseBonusovyProgram.Checked
        Select Case lPouzit
            Case False
                txtHodnotaBoduDobropis.Enabled = False
                txtHodnotaBoduFaktura.Enabled = False
                txtHodnotaProZakaznika.Enabled = False
            Case True
                txtHodnotaBoduDobropis.Enabled = True
                txtHodnotaBoduFaktura.Enabled = True
                txtHodnotaProZakaznika.Enabled = True
        End Select
    End Sub

    Private Sub chkUseBonusovyProgram_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseBonusovyProgram.CheckedChanged
        SetTlacitka()
    End Sub
End Class
End Namespace
