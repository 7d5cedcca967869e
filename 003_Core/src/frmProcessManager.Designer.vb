<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProcessManager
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
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2001 As Infragistics.Win.Appearance
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        UltraTab4 = New Infragistics.Win.UltraWinTabControl.UltraTab()
        UltraTab5 = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Appearance2001 = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlResourcesState1 = New Core.ctlResourcesState()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMemoryUsage2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMemoryUsage = New Infragistics.Win.Misc.UltraLabel()
        Me.chkSpojeni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblConnections = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlProcessManagerLocal1 = New Core.ctlProcessManagerLocal()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlProcessManagerRemote1 = New Core.ctlProcessManagerRemote()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.chkOnTop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.chkSpojeni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.chkOnTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.CtlResourcesState1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl3.Controls.Add(Me.lblMemoryUsage2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl3.Controls.Add(Me.lblMemoryUsage)
        Me.UltraTabPageControl3.Controls.Add(Me.chkSpojeni)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl3.Controls.Add(Me.lblConnections)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(465, 316)
        '
        'CtlResourcesState1
        '
        Me.CtlResourcesState1.Location = New System.Drawing.Point(185, 125)
        Me.CtlResourcesState1.Name = "CtlResourcesState1"
        Me.CtlResourcesState1.Size = New System.Drawing.Size(240, 20)
        Me.CtlResourcesState1.TabIndex = 18
        '
        'UltraLabel3
        '
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance17
        Me.UltraLabel3.Location = New System.Drawing.Point(20, 94)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(159, 25)
        Me.UltraLabel3.TabIndex = 17
        Me.UltraLabel3.Text = "Paměť (rezervovaná)"
        '
        'lblMemoryUsage2
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.SizeInPoints = 14.0!
        Appearance18.TextHAlignAsString = "Right"
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblMemoryUsage2.Appearance = Appearance18
        Me.lblMemoryUsage2.Location = New System.Drawing.Point(185, 94)
        Me.lblMemoryUsage2.Name = "lblMemoryUsage2"
        Me.lblMemoryUsage2.Size = New System.Drawing.Size(240, 25)
        Me.lblMemoryUsage2.TabIndex = 16
        Me.lblMemoryUsage2.Text = "0"
        '
        'UltraLabel1
        '
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(20, 65)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(159, 25)
        Me.UltraLabel1.TabIndex = 15
        Me.UltraLabel1.Text = "Paměť (využitá)"
        '
        'lblMemoryUsage
        '
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 14.0!
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblMemoryUsage.Appearance = Appearance2
        Me.lblMemoryUsage.Location = New System.Drawing.Point(185, 65)
        Me.lblMemoryUsage.Name = "lblMemoryUsage"
        Me.lblMemoryUsage.Size = New System.Drawing.Size(240, 25)
        Me.lblMemoryUsage.TabIndex = 14
        Me.lblMemoryUsage.Text = "0"
        '
        'chkSpojeni
        '
        Me.chkSpojeni.Location = New System.Drawing.Point(185, 10)
        Me.chkSpojeni.Name = "chkSpojeni"
        Me.chkSpojeni.Size = New System.Drawing.Size(240, 20)
        Me.chkSpojeni.TabIndex = 13
        Me.chkSpojeni.Text = "Sledovat stav systému"
        '
        'UltraLabel2
        '
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.Location = New System.Drawing.Point(20, 36)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(159, 25)
        Me.UltraLabel2.TabIndex = 1
        Me.UltraLabel2.Text = "Otevřená spojení"
        '
        'lblConnections
        '
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.SizeInPoints = 14.0!
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblConnections.Appearance = Appearance9
        Me.lblConnections.Location = New System.Drawing.Point(185, 36)
        Me.lblConnections.Name = "lblConnections"
        Me.lblConnections.Size = New System.Drawing.Size(240, 25)
        Me.lblConnections.TabIndex = 0
        Me.lblConnections.Text = "0"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.CtlProcessManagerLocal1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(465, 316)
        '
        'CtlProcessManagerLocal1
        '
        Me.CtlProcessManagerLocal1.AutoScroll = True
        Me.CtlProcessManagerLocal1.BackColor = System.Drawing.Color.White
        Me.CtlProcessManagerLocal1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProcessManagerLocal1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProcessManagerLocal1.Name = "CtlProcessManagerLocal1"
        Me.CtlProcessManagerLocal1.Size = New System.Drawing.Size(465, 316)
        Me.CtlProcessManagerLocal1.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CtlProcessManagerRemote1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(465, 316)
        '
        'CtlProcessManagerRemote1
        '
        Me.CtlProcessManagerRemote1.BackColor = System.Drawing.Color.White
        Me.CtlProcessManagerRemote1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProcessManagerRemote1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProcessManagerRemote1.Name = "CtlProcessManagerRemote1"
        Me.CtlProcessManagerRemote1.Size = New System.Drawing.Size(465, 316)
        Me.CtlProcessManagerRemote1.TabIndex = 0
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(467, 337)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.UltraTabControl1.TabIndex = 0
        UltraTab6.TabPage = Me.UltraTabPageControl3
        UltraTab6.Text = "Systém"
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Lokální procesy"
        UltraTab5.TabPage = Me.UltraTabPageControl2
        UltraTab5.Text = "Procesy ostatních uživatelů"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab4, UltraTab5})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(465, 316)
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.chkOnTop)
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 347)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(477, 44)
        Me.Panel8.TabIndex = 368
        '
        'chkOnTop
        '
        Me.chkOnTop.Location = New System.Drawing.Point(16, 12)
        Me.chkOnTop.Name = "chkOnTop"
        Me.chkOnTop.Size = New System.Drawing.Size(120, 20)
        Me.chkOnTop.TabIndex = 12
        Me.chkOnTop.Text = "Vždy nahoře"
        '
        'UltraLabel6
        '
        Appearance2001.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2001.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2001.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel6.Appearance = Appearance2001
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(477, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(394, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 11
        Me.BtnStorno.Tag = "<LS:2566#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraTabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(477, 347)
        Me.Panel1.TabIndex = 369
        '
        'frmProcessManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(477, 391)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel8)
        Me.Name = "frmProcessManager"
        Me.Text = "IxleZa.ProcessManager"
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.chkSpojeni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.chkOnTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlProcessManagerLocal1 As Core.ctlProcessManagerLocal
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlProcessManagerRemote1 As Core.ctlProcessManagerRemote
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkOnTop As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblConnections As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkSpojeni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMemoryUsage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMemoryUsage2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlResourcesState1 As Core.ctlResourcesState
End Class
