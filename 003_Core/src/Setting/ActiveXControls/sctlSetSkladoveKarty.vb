' A Windows Forms control that shows and edits stock-card settings kept on
' SettingForSkladProdukty: the maximum and minimum values, the type of placement in the warehouse
' and the priority for min/max balances. LoadSetting copies the stored values into the numeric
' boxes and radio buttons, and SaveSetting writes the controls' current state back. A button,
' after a Yes/No confirmation, runs a bulk update of the simplified stock-card positions while a
' wait cursor is shown.
Imports Core.NETCore.UserInterface
Imports Core.NETCore.Sklad

Namespace Setting.ActiveXControls
Public Class sctlSetSkladoveKarty
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Only read through SettingChanged; it starts as False.
    ''' </summary>
    Private iSettingChange As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property AllowSave() As Boolean
        Get
            ' The control never vetoes a save, so a host checking this always proceeds.
            Return True
        End Get
    End Property

    Public Event SettingChange()
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property


    Public Sub LoadSetting()


        Me.nm_Max_SkladKarta.Value = SettingForSkladProdukty.SkladovaKartaMaximum
        Me.nm_Min_SkladKarta.Value = SettingForSkladProdukty.SkladovaKartaMinimum

        ' A stored value matching none of these cases leaves every placement radio button as it
        ' was.
        Select Case SettingForSkladProdukty.TypUmisteniVeSkladu
            Case SettingForSkladProdukty.TypyUmisteniVeSkladu._NA
                Me.OptBezPozice.Checked = True
            Case SettingForSkladProdukty.TypyUmisteniVeSkladu.Zakladni
                Me.OptZakladniPozice.Checked = True
            Case SettingForSkladProdukty.TypyUmisteniVeSkladu.Zjednodusene
                Me.OptZjednodusenaPozice.Checked = True
        End Select
        Select Case SettingForSkladProdukty.PrioritaMinMaxZustatkuSkladovaKarta
            Case SettingForSkladProdukty.PriorityMinMaxZustatkuSkladovaKarta.SkladovaKarta
                Me.optPrioritaMinMaxKarta.Checked = True
            Case SettingForSkladProdukty.PriorityMinMaxZustatkuSkladovaKarta.SkupinovaKarta
                Me.optPrioritaMinMaxSkupina.Checked = True
            Case SettingForSkladProdukty.PriorityMinMaxZustatkuSkladovaKarta.BezPriority
                Me.optPrioritaMinMaxBez.Checked = True
        End Select

    End Sub

    Public Sub SaveSetting()

        SettingForSkladProdukty.SkladovaKartaMaximum = Me.nm_Max_SkladKarta.Value
        SettingForSkladProdukty.SkladovaKartaMinimum = Me.nm_Min_SkladKarta.Value

        ' The first checked button in this order decides the value; if none is checked, the stored
        ' placement type is kept unchanged.
        If Me.OptBezPozice.Checked Then
            SettingForSkladProdukty.TypUmisteniVeSkladu = SettingForSkladProdukty.TypyUmisteniVeSkladu._NA
        ElseIf Me.OptZakladniPozice.Checked Then
            SettingForSkladProdukty.TypUmisteniVeSkladu = SettingForSkladProdukty.TypyUmisteniVeSkladu.Zakladni
        ElseIf Me.OptZjednodusenaPozice.Checked Then
            SettingForSkladProdukty.TypUmisteniVeSkladu = SettingForSkladProdukty.TypyUmisteniVeSkladu.Zjednodusene
        End If

        ' Same pattern as above: with no priority button checked, the stored priority stays as it
        ' was.
        If Me.optPrioritaMinMaxKarta.Checked Then
            SettingForSkladProdukty.PrioritaMinMaxZustatkuSkladovaKarta = SettingForSkladProdukty.PriorityMinMaxZustatkuSkladovaKarta.SkladovaKarta
        ElseIf Me.optPrioritaMinMaxSkupina.Checked Then
            SettingForSkladProdukty.PrioritaMinMaxZustatkuSkladovaKarta = SettingForSkladProdukty.PriorityMinMaxZustatkuSkladovaKarta.SkupinovaKarta
        ElseIf Me.optPrioritaMinMaxBez.Checked Then
            SettingForSkladProdukty.PrioritaMinMaxZustatkuSkladovaKarta = SettingForSkladProdukty.PriorityMinMaxZustatkuSkladovaKarta.BezPriority
        End If

    End Sub

    Private Sub BtnAktualizovatPozice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAktualizovatPozice.Click

        ' Any answer other than Yes returns before any cursor change or update happens.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1780#>"), vbYesNo) <> MsgBoxResult.Yes Then Exit Sub
        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor
        MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        ' Processing pending messages lets the dialog close and the wait cursors paint before the
        ' update ties up the UI thread.
        Application.DoEvents()

        'aktualizace zjednodusenych pozic skladovych karet
        SkladoveKarty.Karta.AktualizovatZjednodusenePozice()

        Application.DoEvents()
        ' Both cursors set before the update are put back to the default.
        Me.Cursor = Cursors.Default
        MainForm.GetNew.SetCursor(Cursors.Default)
        Application.DoEvents()

    End Sub

End Class
End Namespace
