Namespace Setting.ActiveXControls
''' <summary>
''' Control for change of setting.
''' </summary>
Public Class sctlSetOdpovedneOsoby
#Region "Deklarations"
#Region "Events"
    ''' <summary>
    ''' Událost vyvolaná změnou nastavení
    ''' </summary>
    ''' <remarks></remarks>
    Public Event SettingChange()
#End Region 'Events

#Region "Constants"
#End Region 'Constants

#Region "Variables"
    ''' <summary>
    ''' Informace o data změny
    ''' </summary>
    ''' <remarks></remarks>
    Private iSettingChange As Boolean = False
#End Region 'Variables
#End Region 'Deklarations

#Region "Public Interface"
    ''' <summary>
    ''' Is true, that all settings can save.
    ''' </summary>
    ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Informace zda edit controls byl změněn
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
#End Region 'Public Interface

#Region "Constructor"
    ''' <summary>
    ''' Creates instance.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()

        ' Loading here makes the combos show the stored settings as soon as the control exists.
        Nacist()
    End Sub
#End Region 'Constructor

#Region "Public Methods"
    ''' <summary>
    ''' Auxialy method for button LoadSetting
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadSetting()
        ' Reloading discards any unsaved edits in the combos.
        Nacist()
    End Sub

    ''' <summary>
    ''' Auxialy method for button SaveSetting
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveSetting()
        Ulozit()
    End Sub
#End Region 'Public Methods

#Region "Private Methods"
    ''' <summary>
    ''' Loads data from proprties to controls.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Nacist()
        'Plnění comba uživateli
        FillCombo(cboOsobaZaUcetniPripad)
        FillCombo(cboOsobaZaZauctovaniDokladu)

        ' The combos are filled first so the stored name can match a list item. The setting holds
        ' the displayed user name, not a user ID.
        cboOsobaZaUcetniPripad.Text = SettingForUcetnictvi.OsobaOdpovednaZaUcetniPripad
        cboOsobaZaZauctovaniDokladu.Text = SettingForUcetnictvi.OsobaOdpovednaZaZauctovaniDokladu
    End Sub

    ''' <summary>
    ''' Saves data from controls to properties.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Ulozit()
        ' The combo text is stored as shown, so an empty combo stores an empty name.
        SettingForUcetnictvi.OsobaOdpovednaZaUcetniPripad = cboOsobaZaUcetniPripad.Text
        SettingForUcetnictvi.OsobaOdpovednaZaZauctovaniDokladu = cboOsobaZaZauctovaniDokladu.Text
    End Sub

    Private Sub FillCombo(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        Dim colUzivatele As Collection
        Dim i As Integer
        colUzivatele = Core.Uzivatele.UI.GetList(Core.Uzivatele.Enums.Typ.Oboji, False, False)
        i = 1

        ' Cleared first so that repeated loads do not duplicate names.
        cbo.Items.Clear()
        ' Collection items are 1-based. An empty user list leaves the combo with no items.
        For i = 1 To colUzivatele.Count
            cbo.Items.Add(Core.Uzivatele.Uzivatel.JmenoUzivatele(colUzivatele.Item(i), ""))
        Next
    End Sub
#End Region 'Private Methods

End Class
End Namespace
