' Edits the warehouse settings held in SettingForProvozovnyStrediskaSklady: six warehouse choices
' in combo boxes and two options in checkboxes. LoadSetting copies the stored values into the
' controls, and SaveSetting writes the controls back to the same properties. SaveSetting reads
' each combo's SelectedItem, so it depends on LoadSetting having filled them first. Both methods
' catch any exception and report it in the same way.
Imports System.Reflection

Namespace Setting.ActiveXControls
Public Class sctlSetSklady
  Implements ISettingControl

  '--- READ SETTING
  Public Sub LoadSetting() Implements ISettingControl.LoadSetting
    Try
      '--- INIT SYNAPTIC TABLES
      Me.Synaptic_Sklady1.Nacist()
      '--- FILL CONTROLS
      Core.Sklad.UI.SeznamSkladu(CboSklad_Material, SettingForProvozovnyStrediskaSklady.SkladPrimarniMaterial)
      Core.Sklad.UI.SeznamSkladu(CboSklad_Zbozi, SettingForProvozovnyStrediskaSklady.SkladPrimarniZbozi)
      Core.Sklad.UI.SeznamSkladu(CboNedodane, SettingForProvozovnyStrediskaSklady.SkladNedodaneZbozi)
      Core.Sklad.UI.SeznamSkladu(CboNeobjednane, SettingForProvozovnyStrediskaSklady.SkladNeobjednaneZbozi)
      Core.Sklad.UI.SeznamSkladu(CboPoskozene, SettingForProvozovnyStrediskaSklady.SkladPoskozeneZbozi)
      Core.Sklad.UI.SeznamSkladu(CboReklamace, SettingForProvozovnyStrediskaSklady.SkladReklamace)

      Me.chkAllowToOtherStocks.Checked = SettingForProvozovnyStrediskaSklady.PovolitPrijemNaVedlejsiSklady
      Me.chkPrevodChyb.Checked = SettingForProvozovnyStrediskaSklady.NabizetPrevodChybvDodavce

    Catch ex As Exception
      ' Events-interface users get the error as an event instead of a message box.
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        ' The message joins the reflected method signature with ex.ToString, which includes the
        ' stack trace.
        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If
    End Try
  End Sub

  '--- SAVE SETTING
  Public Sub SaveSetting() Implements ISettingControl.SaveSetting
    Try
      ' If a combo has no selection, or its DataValue is not numeric, this line throws.
      ' Assignments made before the failing line are kept, so a save can be partial.
      SettingForProvozovnyStrediskaSklady.SkladPrimarniMaterial = CInt(Me.CboSklad_Material.SelectedItem.DataValue)
      SettingForProvozovnyStrediskaSklady.SkladPrimarniZbozi = CInt(Me.CboSklad_Zbozi.SelectedItem.DataValue)
      SettingForProvozovnyStrediskaSklady.SkladNedodaneZbozi = CInt(Me.CboNedodane.SelectedItem.DataValue)
      SettingForProvozovnyStrediskaSklady.SkladNeobjednaneZbozi = CInt(Me.CboNeobjednane.SelectedItem.DataValue)
      SettingForProvozovnyStrediskaSklady.SkladPoskozeneZbozi = CInt(Me.CboPoskozene.SelectedItem.DataValue)
      SettingForProvozovnyStrediskaSklady.SkladReklamace = CInt(Me.CboReklamace.SelectedItem.DataValue)

      SettingForProvozovnyStrediskaSklady.PovolitPrijemNaVedlejsiSklady = Me.chkAllowToOtherStocks.Checked
      SettingForProvozovnyStrediskaSklady.NabizetPrevodChybvDodavce = Me.chkPrevodChyb.Checked

    Catch ex As Exception
      If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
      Else
        MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
      End If
    End Try
  End Sub

  '--- CONTROL VALIDATION
  Public ReadOnly Property AllowSave() As Boolean Implements ISettingControl.AllowSave
    Get
      ' Nothing here blocks saving.
      Return True
    End Get
  End Property

  '--- SETTING CHANGES
  Public Event SettingChange As ISettingControl.SettingChangeEventHandler Implements ISettingControl.SettingChange

  Public ReadOnly Property SettingChanged() As Boolean Implements ISettingControl.SettingChanged
    Get
      Dim changed As Boolean
      Return changed
    End Get
  End Property

End Class
End Namespace
