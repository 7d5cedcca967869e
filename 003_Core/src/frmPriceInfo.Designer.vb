<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPriceInfo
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPriceInfo))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.IxlezaCaption1 = New Core.IxlezaCaption()
        Me.CtlPriceInfo1 = New Core.ctlPriceInfo()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 521)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 44)
        Me.Panel1.TabIndex = 363
        '
        'UltraLabel3
        '
        Appearance12.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance12.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance12.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(679, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(597, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = ""
        Me.BtnStorno.Text = "Storno"
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Výpočet ceny"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Informace o výpočtu ceny"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = CType(resources.GetObject("IxlezaCaption1.Image"), System.Drawing.Image)
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(679, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 0
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = False
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'CtlPriceInfo1
        '
        Me.CtlPriceInfo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlPriceInfo1.Location = New System.Drawing.Point(0, 45)
        Me.CtlPriceInfo1.Name = "CtlPriceInfo1"
        Me.CtlPriceInfo1.Size = New System.Drawing.Size(679, 476)
        Me.CtlPriceInfo1.TabIndex = 364
        '
        'frmPriceInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(679, 565)
        Me.Controls.Add(Me.CtlPriceInfo1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Name = "frmPriceInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výpočet ceny"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IxlezaCaption1 As IxlezaCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CtlPriceInfo1 As Core.ctlPriceInfo
End Class
