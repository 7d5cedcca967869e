<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPhoneCalls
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool
        Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        ControlContainerTool1 = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Zobrazit posledních :")
        LabelTool2 = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        ButtonTool5 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        PopupMenuTool1 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        ButtonTool6 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Appearance3 = New Infragistics.Win.Appearance
        ButtonTool7 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seting")
        ButtonTool8 = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetZakaznik")
        PopupMenuTool2 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        ButtonTool9 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        ButtonTool10 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        ControlContainerTool2 = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Zobrazit posledních :")
        ButtonTool11 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Odstranit")
        ButtonTool12 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        LabelTool1 = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Me.Cbo_Mena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New IxleZaGrid
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Cbo_Mena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cbo_Mena
        '
        Me.Cbo_Mena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Cbo_Mena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.Cbo_Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_Mena.Location = New System.Drawing.Point(248, 88)
        Me.Cbo_Mena.MaxDropDownItems = 15
        Me.Cbo_Mena.Name = "Cbo_Mena"
        Me.Cbo_Mena.Size = New System.Drawing.Size(57, 19)
        Me.Cbo_Mena.TabIndex = 340
        Me.Cbo_Mena.Visible = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ControlContainerTool1.ControlName = "Cbo_Mena"
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ControlContainerTool1, LabelTool2, ButtonTool5, PopupMenuTool1})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance3.Image = Global.Core.My.Resources.Resources.Refresh_16
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool6.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        ButtonTool6.SharedPropsInternal.Tag = "<LS:276#>"
        ButtonTool7.SharedPropsInternal.Caption = "Nastavení"
        ButtonTool7.SharedPropsInternal.Tag = "<LS:277#>"
        ButtonTool8.SharedPropsInternal.Caption = "Nastavit zákazníka"
        ButtonTool8.SharedPropsInternal.Tag = "<LS:278#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10})
        ControlContainerTool2.ControlName = "Cbo_Mena"
        ControlContainerTool2.SharedPropsInternal.Caption = "Zobrazit posledních :"
        ControlContainerTool2.SharedPropsInternal.Tag = "<LS:279#>"
        ButtonTool11.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool11.SharedPropsInternal.Tag = "<LS:280#>"
        ButtonTool12.SharedPropsInternal.Caption = "Export"
        ButtonTool12.SharedPropsInternal.Tag = "<LS:281#>"
        LabelTool1.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, PopupMenuTool2, ControlContainerTool2, ButtonTool11, ButtonTool12, LabelTool1})
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.IsSuspended = False
        Me.Grd.Location = New System.Drawing.Point(0, 25)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(412, 396)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 338
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        Me.Grd.ViewAddButton = False
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Top"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(412, 25)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 421)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(412, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Left"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 396)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(412, 25)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Right"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 396)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlPhoneCalls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Cbo_Mena)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlPhoneCalls"
        Me.Size = New System.Drawing.Size(412, 421)
        CType(Me.Cbo_Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Cbo_Mena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Grd As IxleZaGrid
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
