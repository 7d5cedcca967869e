Namespace Uzivatele.Forms
Partial Class VyberUzivatele
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(464, 10)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.ShowOutline = False
        Me.BtnClose.Size = New System.Drawing.Size(72, 25)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Tag = "<LS:862#>"
        Me.BtnClose.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(386, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 11
        Me.BtnOK.Tag = "<LS:861#>"
        Me.BtnOK.Text = "OK"
        '
        'Grd
        '
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Appearance8
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance7.BackColor = System.Drawing.Color.Gainsboro
        Appearance7.BorderColor = System.Drawing.Color.Gainsboro
        Appearance7.BorderColor2 = System.Drawing.Color.Transparent
        Appearance7.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.ItalicAsString = "False"
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance7
        Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance4.BackColor = System.Drawing.Color.Azure
        Appearance4.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance4.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance4.BorderColor2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Appearance4
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.BorderColor2 = System.Drawing.Color.Transparent
        Appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance3
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance1
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance2.BackColor = System.Drawing.Color.LightCyan
        Appearance2.BackColor2 = System.Drawing.Color.LightBlue
        Appearance2.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BorderColor2 = System.Drawing.Color.White
        Appearance2.BorderColor3DBase = System.Drawing.Color.White
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance2
        appearance11.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterAppearance = appearance11
        appearance12.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterCaptionAppearance = appearance12
        appearance13.BackColor = System.Drawing.Color.White
        appearance13.BorderColor = System.Drawing.Color.Silver
        appearance13.FontData.BoldAsString = "True"
        appearance13.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Override.SummaryValueAppearance = appearance13
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(544, 324)
        Me.Grd.TabIndex = 235
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.BtnOK)
        Me.Panel3.Controls.Add(Me.UltraLabel3)
        Me.Panel3.Controls.Add(Me.BtnClose)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 324)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(544, 44)
        Me.Panel3.TabIndex = 428
        '
        'UltraLabel3
        '
        Appearance20.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance20.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel3.Appearance = Appearance20
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(544, 1)
        Me.UltraLabel3.TabIndex = 8
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'VyberUzivatele
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(544, 368)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VyberUzivatele"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výběr uživatele"
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
