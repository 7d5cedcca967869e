<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjectTaskPane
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.imgTask = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblProjectDesc = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblThirdParty = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.btnOpenTask = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblProjectName = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblTaskName = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        CType(Me.lblProjectDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgTask
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.imgTask.Appearance = Appearance1
        Me.imgTask.BorderShadowColor = System.Drawing.Color.Empty
        Me.imgTask.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.imgTask.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgTask.Location = New System.Drawing.Point(5, 5)
        Me.imgTask.Name = "imgTask"
        Me.imgTask.Size = New System.Drawing.Size(110, 101)
        Me.imgTask.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblProjectDesc)
        Me.Panel1.Controls.Add(Me.lblThirdParty)
        Me.Panel1.Controls.Add(Me.UltraLabel4)
        Me.Panel1.Controls.Add(Me.btnOpenTask)
        Me.Panel1.Controls.Add(Me.UltraLabel5)
        Me.Panel1.Controls.Add(Me.lblProjectName)
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.lblTaskName)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(115, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(498, 101)
        Me.Panel1.TabIndex = 1
        '
        'lblProjectDesc
        '
        Me.lblProjectDesc.AlwaysInEditMode = True
        Me.lblProjectDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Me.lblProjectDesc.Appearance = Appearance2
        Me.lblProjectDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblProjectDesc.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lblProjectDesc.Location = New System.Drawing.Point(80, 43)
        Me.lblProjectDesc.Multiline = True
        Me.lblProjectDesc.Name = "lblProjectDesc"
        Me.lblProjectDesc.ReadOnly = True
        Me.lblProjectDesc.Scrollbars = System.Windows.Forms.ScrollBars.Both
        Me.lblProjectDesc.Size = New System.Drawing.Size(333, 55)
        Me.lblProjectDesc.TabIndex = 102
        Me.lblProjectDesc.UseAppStyling = False
        Me.lblProjectDesc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblThirdParty
        '
        Me.lblThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "default"
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Top"
        Me.lblThirdParty.Appearance = Appearance3
        Me.lblThirdParty.Location = New System.Drawing.Point(419, 6)
        Me.lblThirdParty.Name = "lblThirdParty"
        Me.lblThirdParty.Size = New System.Drawing.Size(76, 15)
        Me.lblThirdParty.TabIndex = 8
        Me.lblThirdParty.Text = "Název"
        Me.lblThirdParty.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Top"
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.Location = New System.Drawing.Point(296, 6)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(117, 15)
        Me.UltraLabel4.TabIndex = 7
        Me.UltraLabel4.Text = "Závislé na třetí straně"
        Me.UltraLabel4.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btnOpenTask
        '
        Me.btnOpenTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenTask.Location = New System.Drawing.Point(419, 73)
        Me.btnOpenTask.Name = "btnOpenTask"
        Me.btnOpenTask.Size = New System.Drawing.Size(76, 25)
        Me.btnOpenTask.TabIndex = 6
        Me.btnOpenTask.Text = "Otevřít"
        Me.btnOpenTask.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel5
        '
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Top"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.Location = New System.Drawing.Point(6, 39)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(68, 15)
        Me.UltraLabel5.TabIndex = 4
        Me.UltraLabel5.Text = "Popis"
        Me.UltraLabel5.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'lblProjectName
        '
        Me.lblProjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "default"
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Top"
        Me.lblProjectName.Appearance = Appearance4
        Me.lblProjectName.Location = New System.Drawing.Point(80, 22)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(220, 15)
        Me.lblProjectName.TabIndex = 3
        Me.lblProjectName.Text = "Název"
        Me.lblProjectName.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel3
        '
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Top"
        Me.UltraLabel3.Appearance = Appearance6
        Me.UltraLabel3.Location = New System.Drawing.Point(6, 22)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(68, 15)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Projekt"
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'lblTaskName
        '
        Me.lblTaskName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "default"
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Top"
        Me.lblTaskName.Appearance = Appearance5
        Me.lblTaskName.Location = New System.Drawing.Point(80, 6)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(220, 15)
        Me.lblTaskName.TabIndex = 1
        Me.lblTaskName.Text = "Název"
        Me.lblTaskName.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel1
        '
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Top"
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 6)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(68, 15)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Název"
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'ctlProjectTaskPane
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.imgTask)
        Me.Name = "ctlProjectTaskPane"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(618, 111)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.lblProjectDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgTask As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTaskName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOpenTask As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProjectName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblThirdParty As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProjectDesc As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
