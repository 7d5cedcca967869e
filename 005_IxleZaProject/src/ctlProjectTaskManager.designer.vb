<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjectTaskManager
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGrid1 = New Core.IxleZaGrid()
        Me._ctlTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkViewAllRecurrence = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtFinishedTo = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.UltraCheckEditor1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtFinishedFrom = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.dtStartedTo = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.chkStarted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dtStartedFrom = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.UltraSplitter2 = New Infragistics.Win.Misc.UltraSplitter()
        Me.CtlTasksComment1 = New IxleZa.Project.ctlTasksComment()
        Me.AxGridInfo1 = New Core.AXGridInfo()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chkViewAllRecurrence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFinishedTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCheckEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFinishedFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartedTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStarted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartedFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGrid1
        '
        Me.UltraGrid1.AddButtonText = "Nová položka"
        Me.UltraGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid1.Location = New System.Drawing.Point(0, 60)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.UltraGrid1.Size = New System.Drawing.Size(745, 531)
        Me.UltraGrid1.StyleSetName = "gridstyle1"
        Me.UltraGrid1.TabIndex = 15
        Me.UltraGrid1.Text = "UltraGrid1"
        Me.UltraGrid1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraGrid1.ViewAddButton = False
        '
        '_ctlTemplates_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Name = "_ctlTemplates_Toolbars_Dock_Area_Top"
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(958, 27)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 609)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplates_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(958, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Left
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Name = "_ctlTemplates_Toolbars_Dock_Area_Left"
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 582)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(958, 27)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Name = "_ctlTemplates_Toolbars_Dock_Area_Right"
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 582)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkViewAllRecurrence)
        Me.Panel1.Controls.Add(Me.dtFinishedTo)
        Me.Panel1.Controls.Add(Me.UltraCheckEditor1)
        Me.Panel1.Controls.Add(Me.dtFinishedFrom)
        Me.Panel1.Controls.Add(Me.dtStartedTo)
        Me.Panel1.Controls.Add(Me.chkStarted)
        Me.Panel1.Controls.Add(Me.dtStartedFrom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(958, 33)
        Me.Panel1.TabIndex = 20
        Me.Panel1.Visible = False
        '
        'chkViewAllRecurrence
        '
        Appearance18.TextHAlignAsString = "Left"
        Appearance18.TextVAlignAsString = "Middle"
        Me.chkViewAllRecurrence.Appearance = Appearance18
        Me.chkViewAllRecurrence.Checked = True
        Me.chkViewAllRecurrence.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkViewAllRecurrence.Location = New System.Drawing.Point(595, 5)
        Me.chkViewAllRecurrence.Name = "chkViewAllRecurrence"
        Me.chkViewAllRecurrence.Size = New System.Drawing.Size(192, 21)
        Me.chkViewAllRecurrence.TabIndex = 20
        Me.chkViewAllRecurrence.Text = "Zobrazit opakované položky"
        Me.chkViewAllRecurrence.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'dtFinishedTo
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Me.dtFinishedTo.Appearance = Appearance19
        Me.dtFinishedTo.BackColor = System.Drawing.Color.White
        Me.dtFinishedTo.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFinishedTo.Enabled = False
        Me.dtFinishedTo.Location = New System.Drawing.Point(499, 5)
        Me.dtFinishedTo.Name = "dtFinishedTo"
        Me.dtFinishedTo.Size = New System.Drawing.Size(90, 21)
        Me.dtFinishedTo.TabIndex = 16
        Me.dtFinishedTo.Value = Nothing
        '
        'UltraCheckEditor1
        '
        Appearance31.TextHAlignAsString = "Right"
        Appearance31.TextVAlignAsString = "Middle"
        Me.UltraCheckEditor1.Appearance = Appearance31
        Me.UltraCheckEditor1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UltraCheckEditor1.Location = New System.Drawing.Point(302, 6)
        Me.UltraCheckEditor1.Name = "UltraCheckEditor1"
        Me.UltraCheckEditor1.Size = New System.Drawing.Size(100, 20)
        Me.UltraCheckEditor1.TabIndex = 14
        Me.UltraCheckEditor1.Text = "Dokončeno"
        Me.UltraCheckEditor1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'dtFinishedFrom
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Me.dtFinishedFrom.Appearance = Appearance32
        Me.dtFinishedFrom.BackColor = System.Drawing.Color.White
        Me.dtFinishedFrom.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFinishedFrom.Enabled = False
        Me.dtFinishedFrom.Location = New System.Drawing.Point(408, 5)
        Me.dtFinishedFrom.Name = "dtFinishedFrom"
        Me.dtFinishedFrom.Size = New System.Drawing.Size(90, 21)
        Me.dtFinishedFrom.TabIndex = 15
        Me.dtFinishedFrom.Value = Nothing
        '
        'dtStartedTo
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Me.dtStartedTo.Appearance = Appearance34
        Me.dtStartedTo.BackColor = System.Drawing.Color.White
        Me.dtStartedTo.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtStartedTo.Enabled = False
        Me.dtStartedTo.Location = New System.Drawing.Point(206, 6)
        Me.dtStartedTo.Name = "dtStartedTo"
        Me.dtStartedTo.Size = New System.Drawing.Size(90, 21)
        Me.dtStartedTo.TabIndex = 13
        Me.dtStartedTo.Value = Nothing
        '
        'chkStarted
        '
        Appearance33.TextHAlignAsString = "Right"
        Appearance33.TextVAlignAsString = "Middle"
        Me.chkStarted.Appearance = Appearance33
        Me.chkStarted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStarted.Location = New System.Drawing.Point(9, 7)
        Me.chkStarted.Name = "chkStarted"
        Me.chkStarted.Size = New System.Drawing.Size(100, 20)
        Me.chkStarted.TabIndex = 10
        Me.chkStarted.Text = "Zahájeno"
        Me.chkStarted.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'dtStartedFrom
        '
        Appearance35.BackColor = System.Drawing.Color.White
        Me.dtStartedFrom.Appearance = Appearance35
        Me.dtStartedFrom.BackColor = System.Drawing.Color.White
        Me.dtStartedFrom.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtStartedFrom.Enabled = False
        Me.dtStartedFrom.Location = New System.Drawing.Point(115, 6)
        Me.dtStartedFrom.Name = "dtStartedFrom"
        Me.dtStartedFrom.Size = New System.Drawing.Size(90, 21)
        Me.dtStartedFrom.TabIndex = 11
        Me.dtStartedFrom.Value = Nothing
        '
        'UltraSplitter2
        '
        Me.UltraSplitter2.BackColor = System.Drawing.SystemColors.Control
        Me.UltraSplitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraSplitter2.Location = New System.Drawing.Point(745, 60)
        Me.UltraSplitter2.Name = "UltraSplitter2"
        Me.UltraSplitter2.RestoreExtent = 207
        Me.UltraSplitter2.Size = New System.Drawing.Size(6, 531)
        Me.UltraSplitter2.TabIndex = 33
        '
        'CtlTasksComment1
        '
        Me.CtlTasksComment1.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtlTasksComment1.Location = New System.Drawing.Point(751, 60)
        Me.CtlTasksComment1.Name = "CtlTasksComment1"
        Me.CtlTasksComment1.Size = New System.Drawing.Size(207, 531)
        Me.CtlTasksComment1.TabIndex = 32
        '
        'AxGridInfo1
        '
        Me.AxGridInfo1.BackColor = System.Drawing.Color.White
        Me.AxGridInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxGridInfo1.Grid = Me.UltraGrid1
        Me.AxGridInfo1.Location = New System.Drawing.Point(0, 591)
        Me.AxGridInfo1.Name = "AxGridInfo1"
        Me.AxGridInfo1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AxGridInfo1.Size = New System.Drawing.Size(958, 18)
        Me.AxGridInfo1.TabIndex = 21
        Me.AxGridInfo1.ViewHidden = True
        Me.AxGridInfo1.ViewSelected = True
        Me.AxGridInfo1.ViewTimer = False
        Me.AxGridInfo1.ViewTotal = True
        Me.AxGridInfo1.ViewVisible = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool7, ButtonTool12})
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance5.Image = Global.IxleZa.Project.My.Resources.Resources._New
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool8.SharedPropsInternal.Caption = "Přidat"
        ButtonTool8.SharedPropsInternal.Visible = False
        Appearance6.Image = Global.IxleZa.Project.My.Resources.Resources.Edit
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool1.SharedPropsInternal.Caption = "Upravit"
        Appearance7.Image = Global.IxleZa.Project.My.Resources.Resources.Delete
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool2.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool2.SharedPropsInternal.Visible = False
        Appearance8.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_16
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool3.SharedPropsInternal.Caption = "Aktualizovat"
        Appearance30.Image = Global.IxleZa.Project.My.Resources.Resources.Save_Move_Up
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance30
        ButtonTool6.SharedPropsInternal.Caption = "Export"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool6})
        '
        'ctlProjectTaskManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraGrid1)
        Me.Controls.Add(Me.UltraSplitter2)
        Me.Controls.Add(Me.CtlTasksComment1)
        Me.Controls.Add(Me.AxGridInfo1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlProjectTaskManager"
        Me.Size = New System.Drawing.Size(958, 609)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.chkViewAllRecurrence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFinishedTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCheckEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFinishedFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartedTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStarted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartedFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGrid1 As Core.IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtStartedTo As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents chkStarted As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtStartedFrom As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtFinishedTo As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraCheckEditor1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dtFinishedFrom As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents AxGridInfo1 As Core.AXGridInfo
    Friend WithEvents chkViewAllRecurrence As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraSplitter2 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents CtlTasksComment1 As ctlTasksComment

End Class
