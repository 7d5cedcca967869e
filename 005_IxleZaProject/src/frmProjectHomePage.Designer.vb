<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectHomePage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook5 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.CtlHPProjectInfo1 = New IxleZa.Project.ctlHPProjectInfo()
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.UltraExplorerBarContainerControl3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.CtlHPProjectInfo2 = New IxleZa.Project.ctlHPProjectInfo()
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.UltraExplorerBarContainerControl2.SuspendLayout()
        Me.UltraExplorerBarContainerControl3.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExplorerBarContainerControl2
        '
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.CtlHPProjectInfo1)
        Me.UltraExplorerBarContainerControl2.Location = New System.Drawing.Point(17, 55)
        Me.UltraExplorerBarContainerControl2.Name = "UltraExplorerBarContainerControl2"
        Me.UltraExplorerBarContainerControl2.Size = New System.Drawing.Size(386, 210)
        Me.UltraExplorerBarContainerControl2.TabIndex = 1
        '
        'CtlHPProjectInfo1
        '
        Me.CtlHPProjectInfo1.BackColor = System.Drawing.Color.White
        Me.CtlHPProjectInfo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlHPProjectInfo1.Location = New System.Drawing.Point(0, 0)
        Me.CtlHPProjectInfo1.Name = "CtlHPProjectInfo1"
        Me.CtlHPProjectInfo1.Padding = New System.Windows.Forms.Padding(5)
        Me.CtlHPProjectInfo1.Size = New System.Drawing.Size(386, 210)
        Me.CtlHPProjectInfo1.TabIndex = 0
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(412, 42)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(385, 480)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'UltraExplorerBarContainerControl3
        '
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.CtlHPProjectInfo2)
        Me.UltraExplorerBarContainerControl3.Location = New System.Drawing.Point(17, 322)
        Me.UltraExplorerBarContainerControl3.Name = "UltraExplorerBarContainerControl3"
        Me.UltraExplorerBarContainerControl3.Size = New System.Drawing.Size(386, 210)
        Me.UltraExplorerBarContainerControl3.TabIndex = 2
        '
        'CtlHPProjectInfo2
        '
        Me.CtlHPProjectInfo2.BackColor = System.Drawing.Color.White
        Me.CtlHPProjectInfo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlHPProjectInfo2.Location = New System.Drawing.Point(0, 0)
        Me.CtlHPProjectInfo2.Name = "CtlHPProjectInfo2"
        Me.CtlHPProjectInfo2.Padding = New System.Windows.Forms.Padding(5)
        Me.CtlHPProjectInfo2.Size = New System.Drawing.Size(386, 210)
        Me.CtlHPProjectInfo2.TabIndex = 1
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.AnimationEnabled = False
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraExplorerBar1.Appearance = Appearance13
        Me.UltraExplorerBar1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraExplorerBar1.ColumnCount = 2
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl2)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl3)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Fill
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl2
        UltraExplorerBarItem1.Text = "New Item"
        UltraExplorerBarItem2.Text = "New Item"
        UltraExplorerBarItem3.Text = "New Item"
        UltraExplorerBarItem4.Text = "New Item"
        UltraExplorerBarItem5.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem5.Text = "New Item"
        UltraExplorerBarItem6.Text = "Celkem:"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6})
        Appearance3.Image = My.Resources.Resources.Business_Man_Blue
        UltraExplorerBarGroup2.Settings.AppearancesLarge.HeaderAppearance = Appearance3
        UltraExplorerBarGroup2.Settings.ContainerHeight = 210
        UltraExplorerBarGroup2.Settings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        UltraExplorerBarGroup2.Text = "Moje úkoly"
        UltraExplorerBarGroup4.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup4.Settings.ContainerHeight = 480
        UltraExplorerBarGroup4.Settings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        UltraExplorerBarGroup4.Text = "Dnešní události"
        UltraExplorerBarGroup3.Container = Me.UltraExplorerBarContainerControl3
        UltraExplorerBarItem7.Text = "New Item"
        UltraExplorerBarItem8.Text = "New Item"
        UltraExplorerBarItem9.Text = "New Item"
        UltraExplorerBarItem10.Text = "New Item"
        UltraExplorerBarItem11.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem11.Text = "New Item"
        UltraExplorerBarItem12.Text = "Celkem:"
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem11, UltraExplorerBarItem12})
        Appearance1.Image = My.Resources.Resources.Business_Meeting_32
        UltraExplorerBarGroup3.Settings.AppearancesLarge.HeaderAppearance = Appearance1
        UltraExplorerBarGroup3.Settings.ContainerHeight = 210
        UltraExplorerBarGroup3.Settings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        UltraExplorerBarGroup3.Text = "Ostatní úkoly"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup2, UltraExplorerBarGroup4, UltraExplorerBarGroup3})
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.Appearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BackColor2 = System.Drawing.Color.Transparent
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.ItemAreaAppearance = Appearance10
        Me.UltraExplorerBar1.GroupSettings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupSoftBorderless
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraExplorerBar1.ItemSettings.AppearancesLarge.Appearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.Appearance = Appearance12
        Me.UltraExplorerBar1.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        ScrollBarLook5.ViewStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarViewStyle.Office2010
        Me.UltraExplorerBar1.ScrollBarLook = ScrollBarLook5
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(831, 536)
        Me.UltraExplorerBar1.TabIndex = 0
        Me.UltraExplorerBar1.TabStop = False
        Me.UltraExplorerBar1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.VisualStudio2005Toolbox
        '
        'frmProjectHomePage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 536)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Name = "frmProjectHomePage"
        Me.Text = "Project.Home"
        Me.UltraExplorerBarContainerControl2.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl3.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents CtlHPProjectInfo1 As IxleZa.Project.ctlHPProjectInfo
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents CtlHPProjectInfo2 As IxleZa.Project.ctlHPProjectInfo
End Class
