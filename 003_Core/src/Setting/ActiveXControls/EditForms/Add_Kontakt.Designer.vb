Namespace Setting.ActiveXControls.EditForms
Partial Class Add_Kontakt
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Kontakt))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.CboTypKontaktu = New System.Windows.Forms.ComboBox
        Me.CboTypKontaktuID = New System.Windows.Forms.ComboBox
        Me.TxtKontakt = New System.Windows.Forms.TextBox
        Me.TxtPoznamka = New System.Windows.Forms.TextBox
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.ChkHlavni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.BtnCisTypKont = New Infragistics.Win.Misc.UltraButton
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Add_Kontakt_Fill_Panel = New System.Windows.Forms.Panel
        Me._Add_Kontakt_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Kontakt_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Kontakt_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Kontakt_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(282, 184)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 4
        Me.BtnStorno.Tag = "<LS:1633#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(190, 184)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 3
        Me.BtnOK.Tag = "<LS:1632#>"
        Me.BtnOK.Text = "Uložit"
        '
        'CboTypKontaktu
        '
        Me.CboTypKontaktu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTypKontaktu.Location = New System.Drawing.Point(96, 6)
        Me.CboTypKontaktu.Name = "CboTypKontaktu"
        Me.CboTypKontaktu.Size = New System.Drawing.Size(248, 21)
        Me.CboTypKontaktu.TabIndex = 0
        '
        'CboTypKontaktuID
        '
        Me.CboTypKontaktuID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTypKontaktuID.Location = New System.Drawing.Point(21, 101)
        Me.CboTypKontaktuID.Name = "CboTypKontaktuID"
        Me.CboTypKontaktuID.Size = New System.Drawing.Size(56, 21)
        Me.CboTypKontaktuID.TabIndex = 15
        Me.CboTypKontaktuID.Visible = False
        '
        'TxtKontakt
        '
        Me.TxtKontakt.Location = New System.Drawing.Point(96, 30)
        Me.TxtKontakt.Name = "TxtKontakt"
        Me.TxtKontakt.Size = New System.Drawing.Size(274, 20)
        Me.TxtKontakt.TabIndex = 1
        '
        'TxtPoznamka
        '
        Me.TxtPoznamka.Location = New System.Drawing.Point(96, 52)
        Me.TxtPoznamka.Multiline = True
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.Size = New System.Drawing.Size(274, 50)
        Me.TxtPoznamka.TabIndex = 2
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance2
        Me.Label1.Location = New System.Drawing.Point(10, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Tag = "<LS:1627#>"
        Me.Label1.Text = "Typ kontaktu :"
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance3
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Tag = "<LS:1628#>"
        Me.Label2.Text = "Kontakt :"
        '
        'Label3
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.Location = New System.Drawing.Point(12, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 16)
        Me.Label3.TabIndex = 20
        Me.Label3.Tag = "<LS:1629#>"
        Me.Label3.Text = "Poznámka :"
        '
        'ChkHlavni
        '
        Me.ChkHlavni.Location = New System.Drawing.Point(96, 106)
        Me.ChkHlavni.Name = "ChkHlavni"
        Me.ChkHlavni.Size = New System.Drawing.Size(266, 16)
        Me.ChkHlavni.TabIndex = 21
        Me.ChkHlavni.Tag = "<LS:1630#>"
        Me.ChkHlavni.Text = "Hlavní kontakt (použít při tisku atd.)"
        '
        'BtnCisTypKont
        '
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.BtnCisTypKont.Appearance = Appearance5
        Me.BtnCisTypKont.ForeColor = System.Drawing.Color.Black
        Me.BtnCisTypKont.Location = New System.Drawing.Point(348, 7)
        Me.BtnCisTypKont.Name = "BtnCisTypKont"
        Me.BtnCisTypKont.ShowOutline = False
        Me.BtnCisTypKont.Size = New System.Drawing.Size(21, 19)
        Me.BtnCisTypKont.TabIndex = 204
        Me.BtnCisTypKont.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(96, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 44)
        Me.Label4.TabIndex = 205
        Me.Label4.Tag = "<LS:1631#>"
        Me.Label4.Text = "Informace : Teleofnní čísla je potřeba uvádět bez mezer a včetně mezinárodního tel" & _
            "efonního předčíslí (prefixu)"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'Add_Kontakt_Fill_Panel
        '
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.BtnCisTypKont)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.ChkHlavni)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.TxtPoznamka)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.TxtKontakt)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.CboTypKontaktuID)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.CboTypKontaktu)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.Add_Kontakt_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.Add_Kontakt_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Kontakt_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Kontakt_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.Add_Kontakt_Fill_Panel.Name = "Add_Kontakt_Fill_Panel"
        Me.Add_Kontakt_Fill_Panel.Size = New System.Drawing.Size(374, 215)
        Me.Add_Kontakt_Fill_Panel.TabIndex = 0
        '
        '_Add_Kontakt_Toolbars_Dock_Area_Left
        '
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.Name = "_Add_Kontakt_Toolbars_Dock_Area_Left"
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 215)
        Me._Add_Kontakt_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Kontakt_Toolbars_Dock_Area_Right
        '
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(378, 24)
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.Name = "_Add_Kontakt_Toolbars_Dock_Area_Right"
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 215)
        Me._Add_Kontakt_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Kontakt_Toolbars_Dock_Area_Top
        '
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.Name = "_Add_Kontakt_Toolbars_Dock_Area_Top"
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(382, 24)
        Me._Add_Kontakt_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_Kontakt_Toolbars_Dock_Area_Bottom
        '
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 239)
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.Name = "_Add_Kontakt_Toolbars_Dock_Area_Bottom"
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(382, 4)
        Me._Add_Kontakt_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Add_Kontakt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(382, 243)
        Me.Controls.Add(Me.Add_Kontakt_Fill_Panel)
        Me.Controls.Add(Me._Add_Kontakt_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Add_Kontakt_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Add_Kontakt_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Add_Kontakt_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Kontakt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kontakt"
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Kontakt_Fill_Panel.ResumeLayout(False)
        Me.Add_Kontakt_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Add_Kontakt_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Add_Kontakt_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Kontakt_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Kontakt_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_Kontakt_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtKontakt As System.Windows.Forms.TextBox
    Friend WithEvents TxtPoznamka As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboTypKontaktu As System.Windows.Forms.ComboBox
    Friend WithEvents CboTypKontaktuID As System.Windows.Forms.ComboBox
    Friend WithEvents ChkHlavni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnCisTypKont As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
End Class
End Namespace
