<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSkladVyberPozice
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
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.AxFindBar1 = New Core.AXFindBar()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.BtnSave = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.frmSkladVyberPozice_Fill_Panel = New System.Windows.Forms.Panel()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSkladVyberPozice_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.Dock = System.Windows.Forms.DockStyle.Top
        Me.grd.Location = New System.Drawing.Point(0, 86)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(687, 271)
        Me.grd.TabIndex = 312
        '
        'AxFindBar1
        '
        Me.AxFindBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxFindBar1.DockControl = Nothing
        Me.AxFindBar1.FilterDate = False
        Me.AxFindBar1.FilterDateCheckVisible = False
        Me.AxFindBar1.FilterDateFrom = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateTo = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateVisible = False
        Me.AxFindBar1.FilterValue = False
        Me.AxFindBar1.FilterValueFrom = 0.0R
        Me.AxFindBar1.FilterValueTo = 0.0R
        Me.AxFindBar1.FilterValueVisible = False
        Me.AxFindBar1.FindButtonCaption = "Hledat"
        Me.AxFindBar1.FindButtonVisible = True
        Me.AxFindBar1.FindedText = ""
        Me.AxFindBar1.FindVisible = True
        Me.AxFindBar1.Grid = Nothing
        Me.AxFindBar1.GridDesignerVisible = True
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = ""
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 60)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(687, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 313
        Me.AxFindBar1.TOPValue = Core.AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar1.UCTCtvrtleti = 1
        Me.AxFindBar1.UCTCtvrtletiChecked = False
        Me.AxFindBar1.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar1.UCTCtvrtletiVisible = False
        Me.AxFindBar1.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.UCTDatumVisible = False
        Me.AxFindBar1.UCTMesic = 4
        Me.AxFindBar1.UCTMesicChecked = False
        Me.AxFindBar1.UCTMesicCheckVisible = False
        Me.AxFindBar1.UCTMesicVisible = False
        Me.AxFindBar1.UCTRok = 2009
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Pozice ve skladu"
        Me.AxCaption1.Description = "Zvolte požadovanou pozici ve skladu"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Nothing
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(687, 60)
        Me.AxCaption1.TabIndex = 314
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnSave.Location = New System.Drawing.Point(491, 391)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.ShowOutline = False
        Me.BtnSave.Size = New System.Drawing.Size(72, 25)
        Me.BtnSave.TabIndex = 316
        Me.BtnSave.Tag = "<LS:363#>"
        Me.BtnSave.Text = "Zvolit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(585, 391)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 317
        Me.BtnStorno.Tag = "<LS:364#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'frmSkladVyberPozice_Fill_Panel
        '
        Me.frmSkladVyberPozice_Fill_Panel.Controls.Add(Me.BtnSave)
        Me.frmSkladVyberPozice_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.frmSkladVyberPozice_Fill_Panel.Controls.Add(Me.grd)
        Me.frmSkladVyberPozice_Fill_Panel.Controls.Add(Me.AxFindBar1)
        Me.frmSkladVyberPozice_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.frmSkladVyberPozice_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSkladVyberPozice_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSkladVyberPozice_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmSkladVyberPozice_Fill_Panel.Name = "frmSkladVyberPozice_Fill_Panel"
        Me.frmSkladVyberPozice_Fill_Panel.Size = New System.Drawing.Size(687, 431)
        Me.frmSkladVyberPozice_Fill_Panel.TabIndex = 0
        '
        'frmSkladVyberPozice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 431)
        Me.Controls.Add(Me.frmSkladVyberPozice_Fill_Panel)
        Me.Name = "frmSkladVyberPozice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výběr skladové pozice"
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSkladVyberPozice_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents AxFindBar1 As Core.AXFindBar
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents BtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents frmSkladVyberPozice_Fill_Panel As System.Windows.Forms.Panel
End Class
