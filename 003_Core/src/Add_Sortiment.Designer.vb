<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Sortiment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Sortiment))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.lblDPHSazba = New Infragistics.Win.Misc.UltraLabel()
        Me.CboPPodSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPPodSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNazev
        '
        Me.TxtNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtNazev.Location = New System.Drawing.Point(140, 28)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(409, 19)
        Me.TxtNazev.TabIndex = 286
        '
        'Label9
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance1
        Me.Label9.Location = New System.Drawing.Point(4, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 18)
        Me.Label9.TabIndex = 285
        Me.Label9.Tag = "<LS:2790#>"
        Me.Label9.Text = "Název sortimentu :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(461, 106)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 284
        Me.BtnStorno.Tag = "<LS:2792#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnOK.Appearance = Appearance2
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(367, 106)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 283
        Me.BtnOK.Tag = "<LS:2791#>"
        Me.BtnOK.Text = "Uložit"
        '
        'lblDPHSazba
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.lblDPHSazba.Appearance = Appearance3
        Me.lblDPHSazba.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDPHSazba.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDPHSazba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDPHSazba.Location = New System.Drawing.Point(4, 6)
        Me.lblDPHSazba.Name = "lblDPHSazba"
        Me.lblDPHSazba.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDPHSazba.Size = New System.Drawing.Size(134, 18)
        Me.lblDPHSazba.TabIndex = 295
        Me.lblDPHSazba.Tag = "<LS:2789#>"
        Me.lblDPHSazba.Text = "Produktová podskupina :"
        '
        'CboPPodSkupina
        '
        Me.CboPPodSkupina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboPPodSkupina.AutoSize = False
        Me.CboPPodSkupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.CboPPodSkupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007
        Me.CboPPodSkupina.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboPPodSkupina.Location = New System.Drawing.Point(140, 6)
        Me.CboPPodSkupina.MaxDropDownItems = 25
        Me.CboPPodSkupina.Name = "CboPPodSkupina"
        Me.CboPPodSkupina.Size = New System.Drawing.Size(409, 20)
        Me.CboPPodSkupina.TabIndex = 294
        '
        'Add_Sortiment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(555, 141)
        Me.Controls.Add(Me.lblDPHSazba)
        Me.Controls.Add(Me.CboPPodSkupina)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Sortiment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sortiment"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboPPodSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblDPHSazba As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboPPodSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
