<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlNastaveniImportuStavuSkladu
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnSettings = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDodavatel = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cboDodavatel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSettings
        '
        Appearance1.Image = Global.Core.My.Resources.Resources.Tool
        Me.btnSettings.Appearance = Appearance1
        Me.btnSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSettings.Location = New System.Drawing.Point(290, 167)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.ShowFocusRect = False
        Me.btnSettings.Size = New System.Drawing.Size(130, 23)
        Me.btnSettings.TabIndex = 116
        Me.btnSettings.Text = "Nastavení importu"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(-2, 176)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel2.TabIndex = 115
        Me.UltraLabel2.Text = "Dodavatel :"
        '
        'cboDodavatel
        '
        Me.cboDodavatel.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDodavatel.Location = New System.Drawing.Point(67, 169)
        Me.cboDodavatel.Name = "cboDodavatel"
        Me.cboDodavatel.Size = New System.Drawing.Size(217, 21)
        Me.cboDodavatel.TabIndex = 114
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(67, 27)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(590, 23)
        Me.UltraLabel1.TabIndex = 113
        Me.UltraLabel1.Text = "Toto nastavení definuje pro modul NetCom Server jaké rozhraní má použít pro komun" & _
            "ikace s telefonní ústřednou"
        '
        'sctlNastaveniImportuStavuSkladu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboDodavatel)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "NastaveniImportuStavuSkladu"
        Me.Size = New System.Drawing.Size(580, 336)
        CType(Me.cboDodavatel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDodavatel As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

End Class
