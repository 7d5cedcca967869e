Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetPBX
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboPBXInterfaceType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnSettings = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboPBXInterfaceType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(590, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Toto nastavení definuje pro modul NetCom Server jaké rozhraní má použít pro komun" & _
            "ikace s telefonní ústřednou"
        '
        'cboPBXInterfaceType
        '
        Me.cboPBXInterfaceType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPBXInterfaceType.Location = New System.Drawing.Point(84, 43)
        Me.cboPBXInterfaceType.Name = "cboPBXInterfaceType"
        Me.cboPBXInterfaceType.Size = New System.Drawing.Size(217, 21)
        Me.cboPBXInterfaceType.TabIndex = 1
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(15, 50)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Rozhraní :"
        '
        'btnSettings
        '
        Appearance1.Image = Global.Core.My.Resources.Resources.Tool
        Me.btnSettings.Appearance = Appearance1
        Me.btnSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSettings.Location = New System.Drawing.Point(307, 41)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.ShowFocusRect = False
        Me.btnSettings.Size = New System.Drawing.Size(116, 23)
        Me.btnSettings.TabIndex = 112
        Me.btnSettings.Text = "Nastavení PBX"
        '
        'sctlSetPBX
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboPBXInterfaceType)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "sctlSetPBX"
        Me.Size = New System.Drawing.Size(629, 304)
        CType(Me.cboPBXInterfaceType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboPBXInterfaceType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSettings As Infragistics.Win.Misc.UltraButton
End Class
End Namespace
