' Lets the user pick a stock-import supplier and open that supplier's settings dialog. LoadSetting
' clears the combo and refills it with four suppliers, each carrying its Dodavatele number, and
' btnSettings_Click reads that number back and shows the matching form modally. Until LoadSetting
' runs, the combo holds only what InitializeComponent gives it.
Imports System.Windows.Forms
Namespace Setting.ActiveXControls
Public Class sctlNastaveniImportuStavuSkladu
    Public Event SettingChange()
    Dim iSettingChange As Boolean = False
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Sub LoadSetting()
        cboDodavatel.Items.Clear()
        ' Each item stores the enum value as its data and the text as its caption.
        cboDodavatel.Items.Add(Dodavatele.Autopartner, "AUTOPARTNER S.A.")
        cboDodavatel.Items.Add(Dodavatele.Gorecki, "GORECKI")
        cboDodavatel.Items.Add(Dodavatele.Dorvonia, "Dorvonia Trading s.r.o.")
        cboDodavatel.Items.Add(Dodavatele.NSG, "NSG")
        ' Index 0 preselects Autopartner, so the button works without a user choice.
        cboDodavatel.SelectedIndex = 0
    End Sub
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property
    Enum Dodavatele As Integer
        Autopartner = 11
        Gorecki = 12
        Dorvonia = 15
        NSG = 17

    End Enum
    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        ' Without a selected item (for example free text typed into the combo) SelectedItem is
        ' Nothing and there is nothing to dispatch on.
        If cboDodavatel.SelectedItem Is Nothing Then Exit Sub
        ' Choosing NSG yields 17 and opens SetNSG, while unmatched values open nothing.
        Select Case CType(cboDodavatel.SelectedItem.DataValue, Integer)
            Case Dodavatele.Autopartner
                Dim start = New Forms.SetAutoPartner
                start.ShowDialog()
            Case Dodavatele.Gorecki
                Dim start = New Forms.SetGorecki
                start.ShowDialog()
            Case Dodavatele.Dorvonia
                Dim start = New Forms.SetDorvonia
                start.ShowDialog()
            Case Dodavatele.NSG
                Dim start = New Forms.SetNSG
                start.ShowDialog()
        End Select
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
