Partial Class Add_Skupina
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Add_Skupina_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnPrava As Infragistics.Win.Misc.UltraButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnPrava = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Add_Skupina_Fill_Panel = New System.Windows.Forms.Panel
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Skupina_Fill_Panel.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance4
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(17, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 18)
        Me.Label2.TabIndex = 234
        Me.Label2.Tag = "<LS:1950#>"
        Me.Label2.Text = "Název skupiny :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(118, 14)
        Me.TxtNazev.MaxLength = 255
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(323, 19)
        Me.TxtNazev.TabIndex = 236
        Me.TxtNazev.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(379, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 268
        Me.BtnStorno.Tag = "<LS:1954#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance2
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(17, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 18)
        Me.Label1.TabIndex = 346
        Me.Label1.Tag = "<LS:1951#>"
        Me.Label1.Text = "Popis :"
        '
        'TxtPopis
        '
        Me.TxtPopis.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPopis.Location = New System.Drawing.Point(118, 39)
        Me.TxtPopis.MaxLength = 1500
        Me.TxtPopis.Multiline = True
        Me.TxtPopis.Name = "TxtPopis"
        Me.TxtPopis.Size = New System.Drawing.Size(323, 74)
        Me.TxtPopis.TabIndex = 347
        Me.TxtPopis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnPrava
        '
        Me.BtnPrava.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.Secure
        Me.BtnPrava.Appearance = Appearance1
        Me.BtnPrava.Location = New System.Drawing.Point(204, 10)
        Me.BtnPrava.Name = "BtnPrava"
        Me.BtnPrava.ShowOutline = False
        Me.BtnPrava.Size = New System.Drawing.Size(91, 25)
        Me.BtnPrava.TabIndex = 272
        Me.BtnPrava.Tag = "<LS:1952#>"
        Me.BtnPrava.Text = "Oprávnění"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(301, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 267
        Me.BtnOK.Tag = "<LS:1953#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Add_Skupina_Fill_Panel
        '
        Me.Add_Skupina_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.Add_Skupina_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Skupina_Fill_Panel.Controls.Add(Me.TxtPopis)
        Me.Add_Skupina_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_Skupina_Fill_Panel.Controls.Add(Me.TxtNazev)
        Me.Add_Skupina_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Skupina_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Skupina_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.Add_Skupina_Fill_Panel.Name = "Add_Skupina_Fill_Panel"
        Me.Add_Skupina_Fill_Panel.Size = New System.Drawing.Size(461, 134)
        Me.Add_Skupina_Fill_Panel.TabIndex = 0
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Skupina uživatelů"
        Me.AxCaption1.Description = "Zde můžete nastavit název, popis a přístupová práva pro užavatele v této skupině"& _
            "."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Administrator_List
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(461, 75)
        Me.AxCaption1.TabIndex = 349
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Controls.Add(Me.BtnPrava)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 209)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(461, 44)
        Me.Panel8.TabIndex = 369
        '
        'UltraLabel6
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(461, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_Skupina
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(461, 253)
        Me.Controls.Add(Me.Add_Skupina_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.AxCaption1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Skupina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skupina uživatelů"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Skupina_Fill_Panel.ResumeLayout(False)
        Me.Add_Skupina_Fill_Panel.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
