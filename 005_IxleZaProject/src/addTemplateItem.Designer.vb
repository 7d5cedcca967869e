<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addTemplateItem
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Get")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.chkDependentOnThird = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cboPredecessor = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nmDays = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.nmHours = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cboZdroje = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.cboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.nmTaskIndex = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        CType(Me.chkDependentOnThird, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPredecessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmTaskIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 248)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(629, 49)
        Me.Panel1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(545, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(467, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'chkDependentOnThird
        '
        Me.chkDependentOnThird.Location = New System.Drawing.Point(256, 105)
        Me.chkDependentOnThird.Name = "chkDependentOnThird"
        Me.chkDependentOnThird.Size = New System.Drawing.Size(333, 20)
        Me.chkDependentOnThird.TabIndex = 15
        Me.chkDependentOnThird.Text = "Položka závislá na akci třetí strany"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(185, 53)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(260, 21)
        Me.txtNazev.TabIndex = 7
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 53)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel1.TabIndex = 8
        Me.UltraLabel1.Text = "Název"
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.Location = New System.Drawing.Point(13, 28)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel2.TabIndex = 10
        Me.UltraLabel2.Text = "Predecessor"
        '
        'cboPredecessor
        '
        Me.cboPredecessor.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPredecessor.Location = New System.Drawing.Point(185, 28)
        Me.cboPredecessor.Name = "cboPredecessor"
        Me.cboPredecessor.Size = New System.Drawing.Size(404, 21)
        Me.cboPredecessor.TabIndex = 9
        '
        'nmDays
        '
        Me.nmDays.Location = New System.Drawing.Point(185, 103)
        Me.nmDays.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmDays.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmDays.MaxValue = 1000
        Me.nmDays.MinValue = 0
        Me.nmDays.Name = "nmDays"
        Me.nmDays.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmDays.Size = New System.Drawing.Size(65, 21)
        Me.nmDays.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmDays.TabIndex = 11
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 103)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel3.TabIndex = 12
        Me.UltraLabel3.Text = "Trvání od predecessoru (dny)"
        '
        'nmHours
        '
        Me.nmHours.Location = New System.Drawing.Point(521, 178)
        Me.nmHours.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmHours.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmHours.MaxValue = 1000
        Me.nmHours.MinValue = 0
        Me.nmHours.Name = "nmHours"
        Me.nmHours.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmHours.Size = New System.Drawing.Size(68, 21)
        Me.nmHours.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmHours.TabIndex = 13
        '
        'UltraLabel5
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance4
        Me.UltraLabel5.Location = New System.Drawing.Point(13, 179)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel5.TabIndex = 17
        Me.UltraLabel5.Text = "Zdroje (osoby)"
        '
        'cboZdroje
        '
        Me.cboZdroje.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.WindowsVista
        Me.cboZdroje.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZdroje.Location = New System.Drawing.Point(185, 179)
        Me.cboZdroje.Name = "cboZdroje"
        Me.cboZdroje.Size = New System.Drawing.Size(226, 21)
        Me.cboZdroje.TabIndex = 16
        '
        'UltraLabel6
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance5
        Me.UltraLabel6.Location = New System.Drawing.Point(13, 78)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel6.TabIndex = 19
        Me.UltraLabel6.Text = "Skupina"
        '
        'cboSkupina
        '
        EditorButton1.Key = "Get"
        EditorButton1.Text = "..."
        Me.cboSkupina.ButtonsRight.Add(EditorButton1)
        Me.cboSkupina.Location = New System.Drawing.Point(185, 78)
        Me.cboSkupina.Name = "cboSkupina"
        Me.cboSkupina.Size = New System.Drawing.Size(404, 21)
        Me.cboSkupina.TabIndex = 18
        '
        'UltraLabel7
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance6
        Me.UltraLabel7.Location = New System.Drawing.Point(451, 53)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(64, 21)
        Me.UltraLabel7.TabIndex = 21
        Me.UltraLabel7.Text = "Index"
        '
        'nmTaskIndex
        '
        Me.nmTaskIndex.Location = New System.Drawing.Point(521, 53)
        Me.nmTaskIndex.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmTaskIndex.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmTaskIndex.MaxValue = 1000
        Me.nmTaskIndex.MinValue = 0
        Me.nmTaskIndex.Name = "nmTaskIndex"
        Me.nmTaskIndex.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmTaskIndex.ReadOnly = True
        Me.nmTaskIndex.Size = New System.Drawing.Size(68, 21)
        Me.nmTaskIndex.TabIndex = 20
        '
        'UltraLabel8
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance7
        Me.UltraLabel8.Location = New System.Drawing.Point(417, 179)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(92, 21)
        Me.UltraLabel8.TabIndex = 23
        Me.UltraLabel8.Text = "Využití (hodiny)"
        '
        'addTemplateItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 297)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.chkDependentOnThird)
        Me.Controls.Add(Me.nmTaskIndex)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.cboSkupina)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cboZdroje)
        Me.Controls.Add(Me.nmHours)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.nmDays)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboPredecessor)
        Me.Controls.Add(Me.txtNazev)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "addTemplateItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "addTemplateItem"
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkDependentOnThird, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPredecessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZdroje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmTaskIndex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboPredecessor As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmDays As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmHours As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkDependentOnThird As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboZdroje As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmTaskIndex As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
End Class
