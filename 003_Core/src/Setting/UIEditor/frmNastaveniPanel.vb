Namespace Setting.UIEditor
Public Class frmNastaveniPanel
    ''' <summary>
    ''' ctl must be a Control; its members are late-bound, so a missing LoadSetting fails at run
    ''' time.
    ''' </summary>
    Sub New(ByVal ctl As Object)

        ' This call is required by the designer.
        InitializeComponent()
        pnCurrentSetting.Controls.Add(CType(ctl, Control))
        pnCurrentSetting.Controls(0).Dock = DockStyle.Fill
        ' Add any initialization after the InitializeComponent() call.
        ctl.LoadSetting()
        Try
            If ctl.AllowSave = True Then
                gbSaving.Visible = True
            Else
                gbSaving.Visible = False
            End If
        Catch ex As Exception
            ' A panel whose AllowSave cannot be read gets no OK/Cancel buttons.
            gbSaving.Visible = False
        End Try

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Try

            ' Relies on the hosted panel being the only child, added in New. Its members are late-bound,
            ' as in New, so a panel need not implement ISettingControl.
            Dim ctl As Object = pnCurrentSetting.Controls(0)

            If ctl.AllowSave Then
                ctl.SaveSetting()
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Server Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        ' OK is returned even when saving failed; the error was only logged or shown.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
