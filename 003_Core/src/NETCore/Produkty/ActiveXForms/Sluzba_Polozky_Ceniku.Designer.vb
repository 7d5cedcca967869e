Namespace NETCore.Produkty.ActiveXForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sluzba_Polozky_Ceniku
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pn_Tools As System.Windows.Forms.Panel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.pn_Tools = New System.Windows.Forms.Panel
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_Tools.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(8, 31)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(534, 277)
        Me.Grd.TabIndex = 252
        Me.Grd.Text = "Cenové hladiny"
        Me.Grd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pn_Tools
        '
        Me.pn_Tools.Controls.Add(Me.BtnOK)
        Me.pn_Tools.Controls.Add(Me.BtnStorno)
        Me.pn_Tools.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pn_Tools.Location = New System.Drawing.Point(8, 308)
        Me.pn_Tools.Name = "pn_Tools"
        Me.pn_Tools.Size = New System.Drawing.Size(534, 44)
        Me.pn_Tools.TabIndex = 251
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(346, 8)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 106
        Me.BtnOK.Tag = "<LS:2758#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(440, 8)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 107
        Me.BtnStorno.Tag = "<LS:2759#>"
        Me.BtnStorno.Text = "Storno"
        '
        '_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left
        '
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 8
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.Name = "_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left"
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(8, 321)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        '_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right
        '
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 8
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(542, 31)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.Name = "_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right"
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(8, 321)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top
        '
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.Name = "_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top"
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(550, 31)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom
        '
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 8
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 352)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.Name = "_Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom"
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(550, 8)
        Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.Inherit
        '
        'Sluzba_Polozky_Ceniku
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(550, 360)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.pn_Tools)
        Me.Controls.Add(Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Sluzba_Polozky_Ceniku_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sluzba_Polozky_Ceniku"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Ceník služby"
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_Tools.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
