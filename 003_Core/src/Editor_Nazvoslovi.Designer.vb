<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Nazvoslovi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AX_DF_Nazvy1 As Core.AX_DF_Nazvy
    Friend WithEvents AX_DF_Nazvy2 As Core.AX_DF_Nazvy
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnNahradit As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Nazvoslovi))
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton()
        Me.BtnNahradit = New Infragistics.Win.Misc.UltraButton()
        Me.AX_DF_Nazvy2 = New Core.AX_DF_Nazvy()
        Me.AX_DF_Nazvy1 = New Core.AX_DF_Nazvy()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeriesCommand
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(961, 9)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(72, 25)
        Me.BtnClose.TabIndex = 279
        Me.BtnClose.Tag = "<LS:2681#>"
        Me.BtnClose.Text = "Zavřít"
        '
        'BtnNahradit
        '
        Me.BtnNahradit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance1.Image = My.Resources.Resources.Datasource_List_Move_Left
        Me.BtnNahradit.Appearance = Appearance1
        Me.BtnNahradit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeriesCommand
        Me.BtnNahradit.Location = New System.Drawing.Point(460, 9)
        Me.BtnNahradit.Name = "BtnNahradit"
        Me.BtnNahradit.ShowFocusRect = False
        Me.BtnNahradit.ShowOutline = False
        Me.BtnNahradit.Size = New System.Drawing.Size(106, 25)
        Me.BtnNahradit.TabIndex = 278
        Me.BtnNahradit.Tag = "<LS:2680#>"
        Me.BtnNahradit.Text = "Nahradit název"
        '
        'AX_DF_Nazvy2
        '
        Me.AX_DF_Nazvy2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AX_DF_Nazvy2.Location = New System.Drawing.Point(3, 2)
        Me.AX_DF_Nazvy2.Name = "AX_DF_Nazvy2"
        Me.AX_DF_Nazvy2.p_DruhSeznamu = Core.CoreOld.enums_NazvosloviDruhSeznamu.df_NazvySpravne
        Me.AX_DF_Nazvy2.p_PanelHledani = True
        Me.AX_DF_Nazvy2.Size = New System.Drawing.Size(506, 511)
        Me.AX_DF_Nazvy2.TabIndex = 1
        '
        'AX_DF_Nazvy1
        '
        Me.AX_DF_Nazvy1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AX_DF_Nazvy1.Location = New System.Drawing.Point(3, 2)
        Me.AX_DF_Nazvy1.Name = "AX_DF_Nazvy1"
        Me.AX_DF_Nazvy1.p_DruhSeznamu = Core.CoreOld.enums_NazvosloviDruhSeznamu.df_NazvyPuvodni
        Me.AX_DF_Nazvy1.p_PanelHledani = True
        Me.AX_DF_Nazvy1.Size = New System.Drawing.Size(486, 511)
        Me.AX_DF_Nazvy1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.BtnClose)
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnNahradit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 621)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1044, 44)
        Me.Panel1.TabIndex = 360
        '
        'UltraLabel3
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(1044, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(15, 15)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.UltraGroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.UltraGroupBox4)
        Me.SplitContainer1.Size = New System.Drawing.Size(1014, 516)
        Me.SplitContainer1.SplitterDistance = 492
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 361
        '
        'UltraGroupBox1
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox1.Appearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance4.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance4
        Me.UltraGroupBox1.ContentPadding.Top = 2
        Me.UltraGroupBox1.Controls.Add(Me.AX_DF_Nazvy1)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(492, 516)
        Me.UltraGroupBox1.TabIndex = 341
        Me.UltraGroupBox1.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraGroupBox4
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox4.Appearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance6.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance6
        Me.UltraGroupBox4.ContentPadding.Top = 2
        Me.UltraGroupBox4.Controls.Add(Me.AX_DF_Nazvy2)
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(512, 516)
        Me.UltraGroupBox4.TabIndex = 340
        Me.UltraGroupBox4.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraGroupBox4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Editor názvosloví"
        Me.AxCaption1.Description = "Nástroj k vytváření a opravám názvosloví, používaného systémem."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Datasource_List_Configuration
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(1044, 75)
        Me.AxCaption1.TabIndex = 362
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 75)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel2.Size = New System.Drawing.Size(1044, 546)
        Me.Panel2.TabIndex = 363
        '
        'Editor_Nazvoslovi
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(1044, 665)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Editor_Nazvoslovi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor Nazvosloví"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
