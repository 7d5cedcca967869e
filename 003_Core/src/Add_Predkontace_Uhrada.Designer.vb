<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Predkontace_Uhrada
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Add_Predkontace_Uhrada))
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_MD = New Core.AX_Predkontace()
        Me.SuspendLayout()
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(202, 20)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Primární účet :"
        Me.Label22.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(396, 56)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 29
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(314, 56)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 28
        Me.BtnOK.Text = "Uložit"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(348, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "DL :"
        Me.Label12.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(212, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 20)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "MD :"
        Me.Label11.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_DL
        '
        Me.AX_Predkontace_DL.Location = New System.Drawing.Point(346, 26)
        Me.AX_Predkontace_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_DL.Name = "AX_Predkontace_DL"
        Me.AX_Predkontace_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_DL.TabIndex = 90
        '
        'AX_Predkontace_MD
        '
        Me.AX_Predkontace_MD.Location = New System.Drawing.Point(212, 26)
        Me.AX_Predkontace_MD.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_MD.Name = "AX_Predkontace_MD"
        Me.AX_Predkontace_MD.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_MD.TabIndex = 89
        '
        'Add_Predkontace_Uhrada
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(484, 90)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.AX_Predkontace_DL)
        Me.Controls.Add(Me.AX_Predkontace_MD)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Predkontace_Uhrada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Primární účty pro úhrady"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_MD As Core.AX_Predkontace
End Class
