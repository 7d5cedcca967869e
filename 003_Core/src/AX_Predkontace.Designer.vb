<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_Predkontace
    Inherits System.Windows.Forms.UserControl

    'UserControl efter manipulace s komponenty v zpětě uvolňuje její prostředky.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnVybrat As Infragistics.Win.Misc.UltraButton

    'Požadováno Návrhářem formulářů systému Windows
    Private components As System.ComponentModel.IContainer

    'POZNÁMKA: následující procedura je vyžadována Návrhářem formulářů systému Windows                                                                             
    'Může být modifikována pomocí Návrháře formulářů systému Windows                                                                             
    'Neupravujte ji pomocí editoru kódu.                                                                             
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.LblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.BtnVybrat = New Infragistics.Win.Misc.UltraButton
        Me.BtnDetail = New Infragistics.Win.Misc.UltraButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LblStatus
        '
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Tahoma"
        Appearance13.FontData.SizeInPoints = 9.0!
        Appearance13.TextHAlignAsString = "Center"
        Appearance13.TextVAlignAsString = "Middle"
        Me.LblStatus.Appearance = Appearance13
        Me.LblStatus.BackColorInternal = System.Drawing.Color.White
        Me.LblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStatus.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblStatus.Location = New System.Drawing.Point(0, 0)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(176, 26)
        Me.LblStatus.TabIndex = 290
        Me.LblStatus.Text = "000-000-000-000-000"
        '
        'BtnVybrat
        '
        Appearance10.Image = Global.Core.My.Resources.Resources.Find_16
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.BtnVybrat.Appearance = Appearance10
        Me.BtnVybrat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003CalendarButton
        Me.BtnVybrat.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnVybrat.Location = New System.Drawing.Point(176, 0)
        Me.BtnVybrat.Name = "BtnVybrat"
        Me.BtnVybrat.ShowFocusRect = False
        Me.BtnVybrat.ShowOutline = False
        Me.BtnVybrat.Size = New System.Drawing.Size(28, 26)
        Me.BtnVybrat.TabIndex = 287
        Me.BtnVybrat.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnVybrat, "Vybrat předkontaci")
        Me.BtnVybrat.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnDetail
        '
        Me.BtnDetail.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Appearance14.Image = Global.Core.My.Resources.Resources.Info_161
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance14.TextHAlignAsString = "Center"
        Appearance14.TextVAlignAsString = "Middle"
        Me.BtnDetail.Appearance = Appearance14
        Me.BtnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003CalendarButton
        Me.BtnDetail.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnDetail.Location = New System.Drawing.Point(204, 0)
        Me.BtnDetail.Name = "BtnDetail"
        Me.BtnDetail.ShowFocusRect = False
        Me.BtnDetail.ShowOutline = False
        Me.BtnDetail.Size = New System.Drawing.Size(28, 26)
        Me.BtnDetail.TabIndex = 289
        Me.BtnDetail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnDetail, "Detail předkontace a zařazení")
        Me.BtnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AX_Predkontace
        '
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.BtnVybrat)
        Me.Controls.Add(Me.BtnDetail)
        Me.Name = "AX_Predkontace"
        Me.Size = New System.Drawing.Size(232, 26)
        Me.ResumeLayout(False)

    End Sub

End Class
