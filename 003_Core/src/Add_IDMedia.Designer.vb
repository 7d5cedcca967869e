<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_IDMedia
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
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Add_IDMediaDochazka_Fill_Panel = New System.Windows.Forms.Panel
        Me.txtKodMedia = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDatumZruseni = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDatumZavedeni = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.chkAktivni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtDůvod = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtZrusil = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtZavedl = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Add_IDMediaDochazka_Fill_Panel.SuspendLayout()
        CType(Me.txtKodMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatumZruseni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatumZavedeni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAktivni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDůvod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZrusil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZavedl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Add_IDMediaDochazka_Fill_Panel
        '
        Me.Add_IDMediaDochazka_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.txtKodMedia)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.txtDatumZruseni)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.txtDatumZavedeni)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.chkAktivni)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.txtDůvod)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.txtZrusil)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.txtZavedl)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.btnCancel)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.btnOK)
        Me.Add_IDMediaDochazka_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Add_IDMediaDochazka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_IDMediaDochazka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_IDMediaDochazka_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_IDMediaDochazka_Fill_Panel.Name = "Add_IDMediaDochazka_Fill_Panel"
        Me.Add_IDMediaDochazka_Fill_Panel.Size = New System.Drawing.Size(680, 312)
        Me.Add_IDMediaDochazka_Fill_Panel.TabIndex = 0
        '
        'txtKodMedia
        '
        Me.txtKodMedia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtKodMedia.Location = New System.Drawing.Point(188, 149)
        Me.txtKodMedia.Name = "txtKodMedia"
        Me.txtKodMedia.Size = New System.Drawing.Size(404, 21)
        Me.txtKodMedia.TabIndex = 355
        '
        'txtDatumZruseni
        '
        Me.txtDatumZruseni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDatumZruseni.Location = New System.Drawing.Point(187, 203)
        Me.txtDatumZruseni.Name = "txtDatumZruseni"
        Me.txtDatumZruseni.ReadOnly = True
        Me.txtDatumZruseni.Size = New System.Drawing.Size(144, 21)
        Me.txtDatumZruseni.TabIndex = 354
        '
        'txtDatumZavedeni
        '
        Me.txtDatumZavedeni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDatumZavedeni.Location = New System.Drawing.Point(188, 174)
        Me.txtDatumZavedeni.Name = "txtDatumZavedeni"
        Me.txtDatumZavedeni.ReadOnly = True
        Me.txtDatumZavedeni.Size = New System.Drawing.Size(144, 21)
        Me.txtDatumZavedeni.TabIndex = 353
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Identifikační médium "
        Me.AxCaption1.Description = "Zde můžete konfigurovat identifikační média k uživatelskému účtu. "
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Admin_tools_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(680, 60)
        Me.AxCaption1.TabIndex = 351
        '
        'chkAktivni
        '
        Me.chkAktivni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAktivni.Location = New System.Drawing.Point(82, 111)
        Me.chkAktivni.Name = "chkAktivni"
        Me.chkAktivni.Size = New System.Drawing.Size(120, 20)
        Me.chkAktivni.TabIndex = 5
        Me.chkAktivni.Tag = "<LS:2007#>"
        Me.chkAktivni.Text = "Aktivní "
        '
        'txtDůvod
        '
        Me.txtDůvod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDůvod.Location = New System.Drawing.Point(187, 239)
        Me.txtDůvod.Name = "txtDůvod"
        Me.txtDůvod.Size = New System.Drawing.Size(404, 21)
        Me.txtDůvod.TabIndex = 17
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel6.Location = New System.Drawing.Point(82, 239)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel6.TabIndex = 16
        Me.UltraLabel6.Tag = "<LS:2013#>"
        Me.UltraLabel6.Text = "Důvod zrušení :"
        '
        'txtZrusil
        '
        Me.txtZrusil.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtZrusil.Location = New System.Drawing.Point(447, 208)
        Me.txtZrusil.Name = "txtZrusil"
        Me.txtZrusil.ReadOnly = True
        Me.txtZrusil.Size = New System.Drawing.Size(144, 21)
        Me.txtZrusil.TabIndex = 15
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel5.Location = New System.Drawing.Point(341, 210)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(107, 23)
        Me.UltraLabel5.TabIndex = 14
        Me.UltraLabel5.Tag = "<LS:2012#>"
        Me.UltraLabel5.Text = "Zneplatnil uživatel :"
        '
        'txtZavedl
        '
        Me.txtZavedl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtZavedl.Location = New System.Drawing.Point(447, 172)
        Me.txtZavedl.Name = "txtZavedl"
        Me.txtZavedl.ReadOnly = True
        Me.txtZavedl.Size = New System.Drawing.Size(144, 21)
        Me.txtZavedl.TabIndex = 13
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel4.Location = New System.Drawing.Point(341, 172)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel4.TabIndex = 12
        Me.UltraLabel4.Tag = "<LS:2010#>"
        Me.UltraLabel4.Text = "Zavedl uživatel :"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel3.Location = New System.Drawing.Point(81, 203)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(109, 23)
        Me.UltraLabel3.TabIndex = 11
        Me.UltraLabel3.Tag = "<LS:2011#>"
        Me.UltraLabel3.Text = "Datum zneplatnění :"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel2.Location = New System.Drawing.Point(81, 174)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.Tag = "<LS:2009#>"
        Me.UltraLabel2.Text = "Datum zavedení :"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(521, 274)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Tag = "<LS:2015#>"
        Me.btnCancel.Text = "Zrušit"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = My.Resources.Resources.Save
        Appearance24.TextHAlignAsString = "Center"
        Me.btnOK.Appearance = Appearance24
        Me.btnOK.Location = New System.Drawing.Point(440, 274)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Tag = "<LS:2014#>"
        Me.btnOK.Text = "Uložit"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel1.Location = New System.Drawing.Point(81, 149)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 17)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Tag = "<LS:2008#>"
        Me.UltraLabel1.Text = "Kód media :"
        '
        'Add_IDMedia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 312)
        Me.Controls.Add(Me.Add_IDMediaDochazka_Fill_Panel)
        Me.Name = "Add_IDMedia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Identifikační médium uživatelského účtu"
        Me.Add_IDMediaDochazka_Fill_Panel.ResumeLayout(False)
        Me.Add_IDMediaDochazka_Fill_Panel.PerformLayout()
        CType(Me.txtKodMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatumZruseni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatumZavedeni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAktivni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDůvod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZrusil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZavedl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Add_IDMediaDochazka_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZrusil As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZavedl As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDůvod As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAktivni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents txtDatumZruseni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDatumZavedeni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtKodMedia As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
