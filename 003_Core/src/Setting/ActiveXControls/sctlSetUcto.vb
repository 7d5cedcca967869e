' Declares part of a Windows Forms user control that is built with a contact identifier, keeps a
' few state fields, exposes a SettingChange event and declares its child controls as WithEvents
' fields. The constructor runs InitializeComponent before storing the identifier, and Dispose
' releases the components container before the base control.
Namespace Setting.ActiveXControls

    Partial Public Class sctlSetUcto
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Starts at -1 and is replaced by the constructor argument.
        ''' </summary>
        Private iIDKontakt As Integer = -1
        Private components As System.ComponentModel.IContainer
        Public Event SettingChange As SettingChangeEventHandler
        ''' <summary>
        ''' Dim at class level makes this field Private, like its neighbours.
        ''' </summary>
        Dim iSettingChange As Boolean = False
        Private Loaded As Boolean = False
        ''' <summary>
        ''' Starts at -1, the same default as iIDKontakt.
        ''' </summary>
        Private iIDStredisko As Integer = -1
        Private Dotazovat As Boolean = True

        ''' <summary>
        ''' InitializeComponent runs first, before the constructor stores the identifier.
        ''' </summary>
        Public Sub New(ByVal IDKontakt As Integer)

            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            iIDKontakt = IDKontakt
        End Sub

        'sctlSetUcto overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The components container is disposed only when disposing is True, meaning an
            ' explicit Dispose call rather than finalization, and it is skipped when it is
            ' Nothing.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            ' Base disposal runs in both cases.
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' WithEvents lets methods declared with Handles receive these controls' events.
        ''' </summary>
        Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Friend WithEvents Nastaveni_Predkontace_Polozky_Vydej1 As Core.Nastaveni_Predkontace_Polozky_Vydej
        Friend WithEvents Nastaveni_Predkontace_Polozky_Prodej1 As Core.Nastaveni_Predkontace_Polozky_Prodej
        Friend WithEvents Nastaveni_Predkontace_Polozky_Nakup1 As Core.Nastaveni_Predkontace_Polozky_Nakup
        Friend WithEvents Nastaveni_Predkontace_Polozky_Prijem1 As Core.Nastaveni_Predkontace_Polozky_Prijem
        Friend WithEvents Nastaveni_Predkontace_Banka1 As Core.Nastaveni_Predkontace_Banka
        Friend WithEvents Nastaveni_Predkontace_Uhrada1 As Core.Nastaveni_Predkontace_Uhrada
        Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
        Friend WithEvents UCT_FakturaPrijata_DPH As Core.AX_Predkontace
        Friend WithEvents UCT_FakturaPrijata As Core.AX_Predkontace
        Friend WithEvents UCT_FakturaVydana_DPH As Core.AX_Predkontace
        Friend WithEvents UCT_FakturaVydana As Core.AX_Predkontace
        ''' <summary>
        ''' The radio buttons come in two Opt_MD_/Opt_DL_ pairs, one pair for PrijateFaktury and one
        ''' for VydaneFaktury.
        ''' </summary>
        Friend WithEvents Opt_DL_PrijateFaktury As System.Windows.Forms.RadioButton
        Friend WithEvents Opt_MD_PrijateFaktury As System.Windows.Forms.RadioButton
        Friend WithEvents Opt_DL_VydaneFaktury As System.Windows.Forms.RadioButton
        Friend WithEvents Opt_MD_VydaneFaktury As System.Windows.Forms.RadioButton
        Friend WithEvents Panel2 As System.Windows.Forms.Panel

    End Class

End Namespace
