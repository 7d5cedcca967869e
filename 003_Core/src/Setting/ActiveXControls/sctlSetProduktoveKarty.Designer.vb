Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetProduktoveKarty
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents Cbo_DPH_Sluzba As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label33 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label34 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Cbo_DPH_Produkt As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label32 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Cbo_MJ_Produkt As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label35 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Cbo_MJ_Sluzba As Infragistics.Win.UltraWinEditors.UltraComboEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Cbo_DPH_Sluzba = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label33 = New Infragistics.Win.Misc.UltraLabel
        Me.Label34 = New Infragistics.Win.Misc.UltraLabel
        Me.Cbo_DPH_Produkt = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label32 = New Infragistics.Win.Misc.UltraLabel
        Me.Cbo_MJ_Produkt = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label35 = New Infragistics.Win.Misc.UltraLabel
        Me.Cbo_MJ_Sluzba = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.Cbo_DPH_Sluzba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cbo_DPH_Produkt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cbo_MJ_Produkt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cbo_MJ_Sluzba, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cbo_DPH_Sluzba
        '
        Me.Cbo_DPH_Sluzba.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.Cbo_DPH_Sluzba.BorderStyle = Infragistics.Win.UIElementBorderStyle.StandardSolid
        Me.Cbo_DPH_Sluzba.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.Cbo_DPH_Sluzba.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_DPH_Sluzba.Location = New System.Drawing.Point(204, 61)
        Me.Cbo_DPH_Sluzba.Name = "Cbo_DPH_Sluzba"
        Me.Cbo_DPH_Sluzba.Size = New System.Drawing.Size(182, 19)
        Me.Cbo_DPH_Sluzba.TabIndex = 232
        '
        'Label33
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label33.Appearance = Appearance1
        Me.Label33.Location = New System.Drawing.Point(6, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(196, 18)
        Me.Label33.TabIndex = 227
        Me.Label33.Tag = "<LS:1777#>"
        Me.Label33.Text = "Základní MJ v kartě služby :"
        '
        'Label34
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label34.Appearance = Appearance2
        Me.Label34.Location = New System.Drawing.Point(6, 61)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(196, 18)
        Me.Label34.TabIndex = 231
        Me.Label34.Tag = "<LS:1779#>"
        Me.Label34.Text = "Sazba DPH v kartě služby :"
        '
        'Cbo_DPH_Produkt
        '
        Me.Cbo_DPH_Produkt.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.Cbo_DPH_Produkt.BorderStyle = Infragistics.Win.UIElementBorderStyle.StandardSolid
        Me.Cbo_DPH_Produkt.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.Cbo_DPH_Produkt.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_DPH_Produkt.Location = New System.Drawing.Point(204, 39)
        Me.Cbo_DPH_Produkt.Name = "Cbo_DPH_Produkt"
        Me.Cbo_DPH_Produkt.Size = New System.Drawing.Size(182, 19)
        Me.Cbo_DPH_Produkt.TabIndex = 230
        '
        'Label32
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label32.Appearance = Appearance3
        Me.Label32.Location = New System.Drawing.Point(6, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(196, 18)
        Me.Label32.TabIndex = 225
        Me.Label32.Tag = "<LS:1776#>"
        Me.Label32.Text = "Základní MJ v produktové kartě :"
        '
        'Cbo_MJ_Produkt
        '
        Me.Cbo_MJ_Produkt.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.Cbo_MJ_Produkt.BorderStyle = Infragistics.Win.UIElementBorderStyle.StandardSolid
        Me.Cbo_MJ_Produkt.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.Cbo_MJ_Produkt.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_MJ_Produkt.Location = New System.Drawing.Point(204, -1)
        Me.Cbo_MJ_Produkt.Name = "Cbo_MJ_Produkt"
        Me.Cbo_MJ_Produkt.Size = New System.Drawing.Size(182, 19)
        Me.Cbo_MJ_Produkt.TabIndex = 226
        '
        'Label35
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label35.Appearance = Appearance4
        Me.Label35.Location = New System.Drawing.Point(6, 41)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(196, 18)
        Me.Label35.TabIndex = 229
        Me.Label35.Tag = "<LS:1778#>"
        Me.Label35.Text = "Sazba DPH v produktové kartě :"
        '
        'Cbo_MJ_Sluzba
        '
        Me.Cbo_MJ_Sluzba.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.Cbo_MJ_Sluzba.BorderStyle = Infragistics.Win.UIElementBorderStyle.StandardSolid
        Me.Cbo_MJ_Sluzba.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.Cbo_MJ_Sluzba.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_MJ_Sluzba.Location = New System.Drawing.Point(204, 19)
        Me.Cbo_MJ_Sluzba.Name = "Cbo_MJ_Sluzba"
        Me.Cbo_MJ_Sluzba.Size = New System.Drawing.Size(182, 19)
        Me.Cbo_MJ_Sluzba.TabIndex = 228
        '
        'sctlSetProduktoveKarty
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Cbo_DPH_Produkt)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Cbo_MJ_Produkt)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Cbo_MJ_Sluzba)
        Me.Controls.Add(Me.Cbo_DPH_Sluzba)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Name = "sctlSetProduktoveKarty"
        Me.Size = New System.Drawing.Size(638, 378)
        CType(Me.Cbo_DPH_Sluzba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cbo_DPH_Produkt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cbo_MJ_Produkt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cbo_MJ_Sluzba, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
