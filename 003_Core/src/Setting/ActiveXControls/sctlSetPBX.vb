' A user control for choosing the PBX interface type. LoadSetting fills cboPBXInterfaceType from
' SettingForPBX.UsedPBXInterfaceType, and SaveSetting writes the selected item's value back there.
' SetTlacitka keeps btnSettings enabled only while the selection is a type other than NONE, and it
' runs after loading and on every combo change. btnSettings opens the settings dialog that matches
' the selected type.
Namespace Setting.ActiveXControls
Public Class sctlSetPBX
    'Interface pro předání informace, že došlo ke změně nastaveni
    Public Event SettingChange()

    'Vrací, jestli se změnilo nastaveni
    Dim iSettingChange As Boolean = False

    ''' <summary>
    ''' Always True, so this control never blocks a save.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            AllowSave = True
        End Get
    End Property

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        'Required by the Windows Form Designer
        InitializeComponent()
    End Sub

    Public Sub LoadSetting()
        ' SetTlacitka must run after the combo is filled so the button state matches the item
        ' selected at load.
        Core.hardware.PBX.AddIntefaceType(Me.cboPBXInterfaceType, SettingForPBX.UsedPBXInterfaceType)
        SetTlacitka()
    End Sub

    Public Sub SaveSetting()
        ' Expects an item to be selected; DataValue is converted to Integer before storing.
        SettingForPBX.UsedPBXInterfaceType = CInt(Me.cboPBXInterfaceType.SelectedItem.DataValue)
    End Sub

    Private Sub SetTlacitka()
        ' No selected item and NONE disable the button; every other interface type enables
        ' it.
        If Me.cboPBXInterfaceType.SelectedItem Is Nothing Then
            Me.btnSettings.Enabled = False
            Exit Sub
        End If
        Select Case CInt(Me.cboPBXInterfaceType.SelectedItem.DataValue)
            Case Core.hardware.PBX.PBXInterfaceType.NONE
                Me.btnSettings.Enabled = False
            Case Else 'Ostatní rozhraní mají nakonfigurovění
                Me.btnSettings.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the button state in step with each new selection.
    ''' </summary>
    Private Sub cboPBXInterfaceType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPBXInterfaceType.ValueChanged
        SetTlacitka()
    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        ' Cases with no branch here open no dialog.
        Select Case CInt(Me.cboPBXInterfaceType.SelectedItem.DataValue)
            Case Core.hardware.PBX.PBXInterfaceType.NEXSPAN
                Dim obj As New Core.Setting.Forms.set_NexSpan
                ' ShowDialog blocks until the form closes, and a modal form is not disposed on
                ' close, hence the explicit Dispose.
                obj.ShowDialog()
                obj.Dispose()
            Case Core.hardware.PBX.PBXInterfaceType.OmegaXapi
                Dim obj As New Core.Setting.Forms.set_Omega
                obj.ShowDialog()
                obj.Dispose()
            Case Core.hardware.PBX.PBXInterfaceType.ThreeCX
                Dim obj As New Core.Setting.Forms.set_3CX
                obj.ShowDialog()
                obj.Dispose()
        End Select
    End Sub
End Class
End Namespace
