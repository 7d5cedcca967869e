<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlDataSource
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
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Get")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Clear")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Info")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Info")
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Count")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.cbo_Databaze = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.cbo_Databaze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbo_Databaze
        '
        Me.cbo_Databaze.AutoSize = False
        Me.cbo_Databaze.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance2.Image = My.Resources.Resources.open_16_a
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        EditorButton3.Appearance = Appearance2
        EditorButton3.Key = "Get"
        EditorButton3.Text = "Vybrat"
        EditorButton3.Width = 62
        Appearance1.Image = My.Resources.Resources.close_16_c
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        EditorButton4.Appearance = Appearance1
        EditorButton4.Key = "Clear"
        EditorButton4.Text = "Zavřít"
        EditorButton4.Width = 62
        Me.cbo_Databaze.ButtonsLeft.Add(EditorButton3)
        Me.cbo_Databaze.ButtonsLeft.Add(EditorButton4)
        Appearance6.Image = My.Resources.Resources.Info_161
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton5.Appearance = Appearance6
        EditorButton5.Enabled = False
        EditorButton5.Key = "Info"
        EditorButton5.Width = 20
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Gainsboro
        EditorButton6.Appearance = Appearance3
        EditorButton6.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        EditorButton6.Key = "Count"
        EditorButton6.Width = 50
        Me.cbo_Databaze.ButtonsRight.Add(EditorButton5)
        Me.cbo_Databaze.ButtonsRight.Add(EditorButton6)
        Me.cbo_Databaze.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.cbo_Databaze.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cbo_Databaze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_Databaze.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cbo_Databaze.Location = New System.Drawing.Point(0, 0)
        Me.cbo_Databaze.Name = "cbo_Databaze"
        Appearance7.ForeColor = System.Drawing.Color.Silver
        Me.cbo_Databaze.NullTextAppearance = Appearance7
        Me.cbo_Databaze.Size = New System.Drawing.Size(376, 20)
        Me.cbo_Databaze.TabIndex = 341
        Me.cbo_Databaze.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ctlDataSource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbo_Databaze)
        Me.Name = "ctlDataSource"
        Me.Size = New System.Drawing.Size(376, 20)
        CType(Me.cbo_Databaze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbo_Databaze As Infragistics.Win.UltraWinEditors.UltraComboEditor

End Class
