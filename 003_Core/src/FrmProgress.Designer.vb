<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProgress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraProgressBar1 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCaption As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents lstTasks As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Cancel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SubItemColumn0 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("SubItemColumn 0")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("SubItemColumn 1")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraProgressBar1 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.lstTasks = New Infragistics.Win.UltraWinListView.UltraListView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel_Cancel = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblDescription = New Infragistics.Win.Misc.UltraLabel
        Me.lblCaption = New Infragistics.Win.Misc.UltraLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.lstTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel_Cancel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraProgressBar1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassLeft50
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.UltraProgressBar1.Appearance = Appearance1
        Me.UltraProgressBar1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Appearance2.BackColor = System.Drawing.Color.SteelBlue
        Appearance2.BackColor2 = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithGlassBottom50
        Me.UltraProgressBar1.FillAppearance = Appearance2
        Me.UltraProgressBar1.Location = New System.Drawing.Point(206, 144)
        Me.UltraProgressBar1.Name = "UltraProgressBar1"
        Me.UltraProgressBar1.Size = New System.Drawing.Size(134, 18)
        Me.UltraProgressBar1.TabIndex = 354
        Me.UltraProgressBar1.Text = "[Formatted]"
        Me.UltraProgressBar1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraProgressBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraProgressBar1.Value = 70
        Me.UltraProgressBar1.Visible = False
        '
        'lstTasks
        '
        Me.lstTasks.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTasks.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstTasks.Location = New System.Drawing.Point(5, 5)
        Me.lstTasks.MainColumn.Text = "Úloha"
        Me.lstTasks.MainColumn.Width = 150
        Me.lstTasks.Name = "lstTasks"
        Me.lstTasks.ScrollBarLook.ViewStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarViewStyle.Office2007
        Me.lstTasks.Size = New System.Drawing.Size(518, 268)
        SubItemColumn0.Key = "SubItemColumn 0"
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.White
        SubItemColumn0.SubItemAppearance = Appearance12
        SubItemColumn0.Text = "Popis"
        SubItemColumn1.DataType = GetType(Integer)
        SubItemColumn1.EditorComponent = Me.UltraProgressBar1
        SubItemColumn1.Key = "SubItemColumn 1"
        SubItemColumn1.NullText = "0"
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithGlassRight50
        SubItemColumn1.SubItemAppearance = Appearance11
        SubItemColumn1.Text = "Stav"
        SubItemColumn1.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[True]
        SubItemColumn1.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[True]
        SubItemColumn1.VisibleInToolTip = Infragistics.Win.DefaultableBoolean.[True]
        Me.lstTasks.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {SubItemColumn0, SubItemColumn1})
        Me.lstTasks.TabIndex = 353
        Me.lstTasks.Text = "UltraListView1"
        Me.lstTasks.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstTasks.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstTasks.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstTasks.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraProgressBar1)
        Me.Panel1.Controls.Add(Me.lstTasks)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(528, 278)
        Me.Panel1.TabIndex = 354
        '
        'Panel_Cancel
        '
        Me.Panel_Cancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Cancel.Controls.Add(Me.UltraLabel1)
        Me.Panel_Cancel.Controls.Add(Me.BtnStorno)
        Me.Panel_Cancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Cancel.Location = New System.Drawing.Point(0, 342)
        Me.Panel_Cancel.Name = "Panel_Cancel"
        Me.Panel_Cancel.Size = New System.Drawing.Size(528, 44)
        Me.Panel_Cancel.TabIndex = 360
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(528, 1)
        Me.UltraLabel1.TabIndex = 10
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(446, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = "<LS:2969#>"
        Me.BtnStorno.Text = "Storno"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(528, 64)
        Me.Panel2.TabIndex = 361
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblDescription)
        Me.Panel3.Controls.Add(Me.lblCaption)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(53, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel3.Size = New System.Drawing.Size(470, 54)
        Me.Panel3.TabIndex = 353
        '
        'lblDescription
        '
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.FontData.SizeInPoints = 8.0!
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacterWithLineLimit
        Me.lblDescription.Appearance = Appearance4
        Me.lblDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(5, 30)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New System.Drawing.Size(5, 0)
        Me.lblDescription.Size = New System.Drawing.Size(460, 18)
        Me.lblDescription.TabIndex = 354
        Me.lblDescription.Text = "UltraLabel1"
        '
        'lblCaption
        '
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.FontData.SizeInPoints = 14.0!
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacterWithLineLimit
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblCaption.Appearance = Appearance7
        Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCaption.Location = New System.Drawing.Point(5, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Padding = New System.Drawing.Size(2, 0)
        Me.lblCaption.Size = New System.Drawing.Size(460, 25)
        Me.lblCaption.TabIndex = 353
        Me.lblCaption.Text = "UltraLabel1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = Global.Core.My.Resources.Resources.load_indicator_orange
        Me.PictureBox1.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 54)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'FrmProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(528, 386)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel_Cancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.lstTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel_Cancel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
