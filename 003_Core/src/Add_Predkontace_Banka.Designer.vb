<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Predkontace_Banka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_MD = New AX_Predkontace
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.AX_Predkontace_DL = New AX_Predkontace
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'Label22
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.Label22.Appearance = Appearance1
        Me.Label22.Location = New System.Drawing.Point(12, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(202, 20)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Primární účet pro úhradu bankou :"
        '
        'AX_Predkontace_MD
        '
        Me.AX_Predkontace_MD.isReadOnly = False
        Me.AX_Predkontace_MD.Location = New System.Drawing.Point(216, 28)
        Me.AX_Predkontace_MD.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_MD.Name = "AX_Predkontace_MD"
        Me.AX_Predkontace_MD.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_MD.TabIndex = 26
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(410, 60)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 29
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(332, 60)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 28
        Me.BtnOK.Text = "Uložit"
        '
        'AX_Predkontace_DL
        '
        Me.AX_Predkontace_DL.isReadOnly = False
        Me.AX_Predkontace_DL.Location = New System.Drawing.Point(350, 28)
        Me.AX_Predkontace_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_DL.Name = "AX_Predkontace_DL"
        Me.AX_Predkontace_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_DL.TabIndex = 30
        '
        'Label12
        '
        Appearance3.TextHAlignAsString = "Left"
        Me.Label12.Appearance = Appearance3
        Me.Label12.Location = New System.Drawing.Point(352, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "DL :"
        '
        'Label11
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.Label11.Appearance = Appearance2
        Me.Label11.Location = New System.Drawing.Point(216, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 20)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "MD :"
        '
        'Add_Predkontace_Banka
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(488, 94)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.AX_Predkontace_DL)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.AX_Predkontace_MD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Predkontace_Banka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Primární účty úhrady bankou"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_MD As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_DL As Core.AX_Predkontace

End Class
