<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListCenoveHladiny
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
        Dim UltraLabel6_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim BtnOK_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_HeaderAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_HotTrackRowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_RowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_RowSelectorAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_SelectedRowAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_SummaryFooterAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_SummaryFooterCaptionAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Grd_DisplayLayout_Override_SummaryValueAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel8.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 329)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(662, 44)
        Me.Panel8.TabIndex = 367
        '
        'UltraLabel6
        '
        UltraLabel6_Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        UltraLabel6_Appearance.BackColor2 = System.Drawing.Color.SteelBlue
        UltraLabel6_Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = UltraLabel6_Appearance
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(662, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(579, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 11
        Me.BtnStorno.Tag = "<LS:2566#>"
        Me.BtnStorno.Text = "Storno"
        Me.BtnStorno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        BtnOK_Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = BtnOK_Appearance
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(501, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 10
        Me.BtnOK.Tag = "<LS:2565#>"
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Grd
        '
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Grd_DisplayLayout_Appearance.BackColor = System.Drawing.Color.White
        Grd_DisplayLayout_Appearance.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Grd_DisplayLayout_Appearance
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.TwoColor
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Grd_DisplayLayout_Override_HeaderAppearance.BackColor = System.Drawing.Color.Gainsboro
        Grd_DisplayLayout_Override_HeaderAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Grd_DisplayLayout_Override_HeaderAppearance.BorderColor2 = System.Drawing.Color.Transparent
        Grd_DisplayLayout_Override_HeaderAppearance.BorderColor3DBase = System.Drawing.Color.Transparent
        Grd_DisplayLayout_Override_HeaderAppearance.FontData.BoldAsString = "False"
        Grd_DisplayLayout_Override_HeaderAppearance.FontData.ItalicAsString = "False"
        Grd_DisplayLayout_Override_HeaderAppearance.FontData.Name = "Tahoma"
        Grd_DisplayLayout_Override_HeaderAppearance.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Grd_DisplayLayout_Override_HeaderAppearance
        Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BackColor = System.Drawing.Color.Azure
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BackColor2 = System.Drawing.Color.AliceBlue
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BorderColor = System.Drawing.Color.PaleTurquoise
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BorderColor2 = System.Drawing.Color.Transparent
        Grd_DisplayLayout_Override_HotTrackRowAppearance.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Grd_DisplayLayout_Override_HotTrackRowAppearance
        Grd_DisplayLayout_Override_RowAppearance.BackColor = System.Drawing.Color.White
        Grd_DisplayLayout_Override_RowAppearance.BorderColor = System.Drawing.Color.White
        Grd_DisplayLayout_Override_RowAppearance.BorderColor2 = System.Drawing.Color.Transparent
        Grd_DisplayLayout_Override_RowAppearance.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Grd_DisplayLayout_Override_RowAppearance
        Grd_DisplayLayout_Override_RowSelectorAppearance.BackColor = System.Drawing.Color.White
        Grd_DisplayLayout_Override_RowSelectorAppearance.BackColor2 = System.Drawing.Color.Gainsboro
        Grd_DisplayLayout_Override_RowSelectorAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Grd_DisplayLayout_Override_RowSelectorAppearance
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Grd_DisplayLayout_Override_SelectedRowAppearance.BackColor = System.Drawing.Color.LightCyan
        Grd_DisplayLayout_Override_SelectedRowAppearance.BackColor2 = System.Drawing.Color.LightBlue
        Grd_DisplayLayout_Override_SelectedRowAppearance.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Grd_DisplayLayout_Override_SelectedRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Grd_DisplayLayout_Override_SelectedRowAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Grd_DisplayLayout_Override_SelectedRowAppearance.BorderColor2 = System.Drawing.Color.White
        Grd_DisplayLayout_Override_SelectedRowAppearance.BorderColor3DBase = System.Drawing.Color.White
        Grd_DisplayLayout_Override_SelectedRowAppearance.FontData.Name = "Tahoma"
        Grd_DisplayLayout_Override_SelectedRowAppearance.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Grd_DisplayLayout_Override_SelectedRowAppearance
        Grd_DisplayLayout_Override_SummaryFooterAppearance.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterAppearance = Grd_DisplayLayout_Override_SummaryFooterAppearance
        Grd_DisplayLayout_Override_SummaryFooterCaptionAppearance.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterCaptionAppearance = Grd_DisplayLayout_Override_SummaryFooterCaptionAppearance
        Grd_DisplayLayout_Override_SummaryValueAppearance.BackColor = System.Drawing.Color.White
        Grd_DisplayLayout_Override_SummaryValueAppearance.BorderColor = System.Drawing.Color.Silver
        Grd_DisplayLayout_Override_SummaryValueAppearance.FontData.BoldAsString = "True"
        Grd_DisplayLayout_Override_SummaryValueAppearance.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Override.SummaryValueAppearance = Grd_DisplayLayout_Override_SummaryValueAppearance
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(662, 329)
        Me.Grd.TabIndex = 368
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'frmListCenoveHladiny
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(662, 373)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.Panel8)
        Me.Name = "frmListCenoveHladiny"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cenové hladiny"
        Me.Panel8.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
