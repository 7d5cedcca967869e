Namespace Setting.ActiveXControls.EditForms
Partial Class Add_Subreport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtQry As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazevDispl As Infragistics.Win.UltraWinEditors.UltraTextEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Subreport))
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtQry = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazevDispl = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtQry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazevDispl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(364, 186)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 356
        Me.BtnStorno.Tag = "<LS:1841#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance133.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance133.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOk.Appearance = Appearance133
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(272, 186)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 28)
        Me.BtnOk.TabIndex = 355
        Me.BtnOk.Tag = "<LS:1840#>"
        Me.BtnOk.Text = "Uložit"
        '
        'Label4
        '
        Appearance28.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance28
        Me.Label4.Location = New System.Drawing.Point(6, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 18)
        Me.Label4.TabIndex = 343
        Me.Label4.Tag = "<LS:1837#>"
        Me.Label4.Text = "Název subreportu :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtNazev.Location = New System.Drawing.Point(128, 28)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(324, 19)
        Me.TxtNazev.TabIndex = 344
        '
        'Label1
        '
        Appearance29.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance29
        Me.Label1.Location = New System.Drawing.Point(6, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 18)
        Me.Label1.TabIndex = 357
        Me.Label1.Tag = "<LS:1838#>"
        Me.Label1.Text = "SQL subreportu :"
        '
        'TxtQry
        '
        Me.TxtQry.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtQry.Location = New System.Drawing.Point(128, 50)
        Me.TxtQry.Multiline = True
        Me.TxtQry.Name = "TxtQry"
        Me.TxtQry.Size = New System.Drawing.Size(324, 96)
        Me.TxtQry.TabIndex = 358
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(130, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(322, 30)
        Me.Label2.TabIndex = 359
        Me.Label2.Tag = "<LS:1839#>"
        Me.Label2.Text = "Formule XQRY bude za běhu programu nahrazena hodnotou parametru"
        '
        'Label3
        '
        Appearance30.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance30
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 18)
        Me.Label3.TabIndex = 360
        Me.Label3.Tag = "<LS:1836#>"
        Me.Label3.Text = "Název :"
        '
        'TxtNazevDispl
        '
        Me.TxtNazevDispl.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtNazevDispl.Location = New System.Drawing.Point(128, 6)
        Me.TxtNazevDispl.Name = "TxtNazevDispl"
        Me.TxtNazevDispl.Size = New System.Drawing.Size(324, 19)
        Me.TxtNazevDispl.TabIndex = 361
        '
        'Add_Subreport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(460, 222)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNazevDispl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtQry)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNazev)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Subreport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nastavení subreportu"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtQry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazevDispl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
