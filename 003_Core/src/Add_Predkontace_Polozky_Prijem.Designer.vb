<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Predkontace_Polozky_Prijem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Zbozi As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Material As Core.AX_Predkontace
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Material_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Zbozi_DL As Core.AX_Predkontace

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Add_Predkontace_Polozky_Prijem))
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Zbozi = New Core.AX_Predkontace()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Material = New Core.AX_Predkontace()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Material_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Zbozi_DL = New Core.AX_Predkontace()
        Me.SuspendLayout()
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(202, 20)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Primární účet pro zboží :"
        Me.Label22.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Zbozi
        '
        Me.AX_Predkontace_Zbozi.Location = New System.Drawing.Point(214, 26)
        Me.AX_Predkontace_Zbozi.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zbozi.Name = "AX_Predkontace_Zbozi"
        Me.AX_Predkontace_Zbozi.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zbozi.TabIndex = 26
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(400, 82)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 29
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(318, 82)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 28
        Me.BtnOK.Text = "Uložit"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Primární účet pro materiál :"
        Me.Label1.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Material
        '
        Me.AX_Predkontace_Material.Location = New System.Drawing.Point(214, 50)
        Me.AX_Predkontace_Material.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Material.Name = "AX_Predkontace_Material"
        Me.AX_Predkontace_Material.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Material.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(350, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "DL :"
        Me.Label12.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(214, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 20)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "MD :"
        Me.Label11.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Material_DL
        '
        Me.AX_Predkontace_Material_DL.Location = New System.Drawing.Point(348, 50)
        Me.AX_Predkontace_Material_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Material_DL.Name = "AX_Predkontace_Material_DL"
        Me.AX_Predkontace_Material_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Material_DL.TabIndex = 90
        '
        'AX_Predkontace_Zbozi_DL
        '
        Me.AX_Predkontace_Zbozi_DL.Location = New System.Drawing.Point(348, 26)
        Me.AX_Predkontace_Zbozi_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zbozi_DL.Name = "AX_Predkontace_Zbozi_DL"
        Me.AX_Predkontace_Zbozi_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zbozi_DL.TabIndex = 89
        '
        'Add_Predkontace_Polozky_Prijem
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(488, 116)
        Me.Controls.Add(Me.AX_Predkontace_Material_DL)
        Me.Controls.Add(Me.AX_Predkontace_Zbozi_DL)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AX_Predkontace_Material)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.AX_Predkontace_Zbozi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Predkontace_Polozky_Prijem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Primární účty položek - příjem"
        Me.ResumeLayout(False)

    End Sub

End Class
