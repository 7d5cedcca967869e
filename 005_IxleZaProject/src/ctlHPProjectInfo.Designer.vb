<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlHPProjectInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCountActive_Waiting = New Infragistics.Win.Misc.UltraLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCountActive_Current = New Infragistics.Win.Misc.UltraLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCountActive_AfterDeadLine = New Infragistics.Win.Misc.UltraLabel
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCountActive_Total = New Infragistics.Win.Misc.UltraLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblFinished_Today = New Infragistics.Win.Misc.UltraLabel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.lblFinished_LastWeek = New Infragistics.Win.Misc.UltraLabel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.lblFinished_LastMonth = New Infragistics.Win.Misc.UltraLabel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.lblFinished_Total = New Infragistics.Win.Misc.UltraLabel
        Me.UltraPanel3 = New Infragistics.Win.Misc.UltraPanel
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton
        Me.nmAutoRefresh = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.chkAuto = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.UltraPanel3.SuspendLayout()
        CType(Me.nmAutoRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Controls.Add(Me.lblCountActive_Waiting)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(319, 18)
        Me.Panel1.TabIndex = 0
        '
        'UltraLabel1
        '
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Budoucí"
        '
        'lblCountActive_Waiting
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.SizeInPoints = 11.0!
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblCountActive_Waiting.Appearance = Appearance1
        Me.lblCountActive_Waiting.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCountActive_Waiting.Location = New System.Drawing.Point(219, 0)
        Me.lblCountActive_Waiting.Name = "lblCountActive_Waiting"
        Me.lblCountActive_Waiting.Size = New System.Drawing.Size(100, 18)
        Me.lblCountActive_Waiting.TabIndex = 1
        Me.lblCountActive_Waiting.Text = "0"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel3)
        Me.Panel2.Controls.Add(Me.lblCountActive_Current)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(319, 18)
        Me.Panel2.TabIndex = 1
        '
        'UltraLabel3
        '
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.Text = "Aktuální"
        '
        'lblCountActive_Current
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.ForeColor = System.Drawing.Color.Gold
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblCountActive_Current.Appearance = Appearance5
        Me.lblCountActive_Current.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCountActive_Current.Location = New System.Drawing.Point(219, 0)
        Me.lblCountActive_Current.Name = "lblCountActive_Current"
        Me.lblCountActive_Current.Size = New System.Drawing.Size(100, 18)
        Me.lblCountActive_Current.TabIndex = 1
        Me.lblCountActive_Current.Text = "0"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.UltraLabel5)
        Me.Panel3.Controls.Add(Me.lblCountActive_AfterDeadLine)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(5, 41)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(319, 18)
        Me.Panel3.TabIndex = 2
        '
        'UltraLabel5
        '
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance6
        Me.UltraLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel5.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel5.TabIndex = 0
        Me.UltraLabel5.Text = "Po termímu"
        '
        'lblCountActive_AfterDeadLine
        '
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.FontData.SizeInPoints = 11.0!
        Appearance7.ForeColor = System.Drawing.Color.Crimson
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblCountActive_AfterDeadLine.Appearance = Appearance7
        Me.lblCountActive_AfterDeadLine.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCountActive_AfterDeadLine.Location = New System.Drawing.Point(219, 0)
        Me.lblCountActive_AfterDeadLine.Name = "lblCountActive_AfterDeadLine"
        Me.lblCountActive_AfterDeadLine.Size = New System.Drawing.Size(100, 18)
        Me.lblCountActive_AfterDeadLine.TabIndex = 1
        Me.lblCountActive_AfterDeadLine.Text = "0"
        '
        'UltraPanel1
        '
        Appearance20.BackColor = System.Drawing.Color.Silver
        Me.UltraPanel1.Appearance = Appearance20
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraPanel1.Location = New System.Drawing.Point(5, 59)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(319, 1)
        Me.UltraPanel1.TabIndex = 3
        '
        'UltraPanel2
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.UltraPanel2.Appearance = Appearance10
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraPanel2.Location = New System.Drawing.Point(5, 78)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(319, 10)
        Me.UltraPanel2.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.UltraLabel7)
        Me.Panel4.Controls.Add(Me.lblCountActive_Total)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(5, 60)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(319, 18)
        Me.Panel4.TabIndex = 4
        '
        'UltraLabel7
        '
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance11
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel7.TabIndex = 0
        Me.UltraLabel7.Text = "Celkem"
        '
        'lblCountActive_Total
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblCountActive_Total.Appearance = Appearance3
        Me.lblCountActive_Total.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCountActive_Total.Location = New System.Drawing.Point(219, 0)
        Me.lblCountActive_Total.Name = "lblCountActive_Total"
        Me.lblCountActive_Total.Size = New System.Drawing.Size(100, 18)
        Me.lblCountActive_Total.TabIndex = 1
        Me.lblCountActive_Total.Text = "0"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.UltraLabel2)
        Me.Panel5.Controls.Add(Me.lblFinished_Today)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(5, 88)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(319, 18)
        Me.Panel5.TabIndex = 6
        '
        'UltraLabel2
        '
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Dokončené (dnes)"
        '
        'lblFinished_Today
        '
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.SizeInPoints = 11.0!
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblFinished_Today.Appearance = Appearance4
        Me.lblFinished_Today.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFinished_Today.Location = New System.Drawing.Point(219, 0)
        Me.lblFinished_Today.Name = "lblFinished_Today"
        Me.lblFinished_Today.Size = New System.Drawing.Size(100, 18)
        Me.lblFinished_Today.TabIndex = 1
        Me.lblFinished_Today.Text = "0"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.UltraLabel6)
        Me.Panel6.Controls.Add(Me.lblFinished_LastWeek)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(5, 106)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(319, 18)
        Me.Panel6.TabIndex = 7
        '
        'UltraLabel6
        '
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance8
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel6.TabIndex = 0
        Me.UltraLabel6.Text = "Dokončené (poslední týden)"
        '
        'lblFinished_LastWeek
        '
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.SizeInPoints = 11.0!
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblFinished_LastWeek.Appearance = Appearance9
        Me.lblFinished_LastWeek.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFinished_LastWeek.Location = New System.Drawing.Point(219, 0)
        Me.lblFinished_LastWeek.Name = "lblFinished_LastWeek"
        Me.lblFinished_LastWeek.Size = New System.Drawing.Size(100, 18)
        Me.lblFinished_LastWeek.TabIndex = 1
        Me.lblFinished_LastWeek.Text = "0"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.UltraLabel9)
        Me.Panel7.Controls.Add(Me.lblFinished_LastMonth)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(5, 124)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(319, 18)
        Me.Panel7.TabIndex = 8
        '
        'UltraLabel9
        '
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance13
        Me.UltraLabel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel9.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel9.TabIndex = 0
        Me.UltraLabel9.Text = "Dokončené (poslední měsíc)"
        '
        'lblFinished_LastMonth
        '
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.SizeInPoints = 11.0!
        Appearance14.ForeColor = System.Drawing.Color.Gray
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblFinished_LastMonth.Appearance = Appearance14
        Me.lblFinished_LastMonth.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFinished_LastMonth.Location = New System.Drawing.Point(219, 0)
        Me.lblFinished_LastMonth.Name = "lblFinished_LastMonth"
        Me.lblFinished_LastMonth.Size = New System.Drawing.Size(100, 18)
        Me.lblFinished_LastMonth.TabIndex = 1
        Me.lblFinished_LastMonth.Text = "0"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.UltraLabel4)
        Me.Panel8.Controls.Add(Me.lblFinished_Total)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(5, 143)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(319, 18)
        Me.Panel8.TabIndex = 9
        '
        'UltraLabel4
        '
        Appearance17.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance17
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel4.TabIndex = 0
        Me.UltraLabel4.Text = "Celkem"
        '
        'lblFinished_Total
        '
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblFinished_Total.Appearance = Appearance15
        Me.lblFinished_Total.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFinished_Total.Location = New System.Drawing.Point(219, 0)
        Me.lblFinished_Total.Name = "lblFinished_Total"
        Me.lblFinished_Total.Size = New System.Drawing.Size(100, 18)
        Me.lblFinished_Total.TabIndex = 1
        Me.lblFinished_Total.Text = "0"
        '
        'UltraPanel3
        '
        Appearance19.BackColor = System.Drawing.Color.Silver
        Me.UltraPanel3.Appearance = Appearance19
        Me.UltraPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraPanel3.Location = New System.Drawing.Point(5, 142)
        Me.UltraPanel3.Name = "UltraPanel3"
        Me.UltraPanel3.Size = New System.Drawing.Size(319, 1)
        Me.UltraPanel3.TabIndex = 10
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(240, 171)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(84, 25)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.Text = "Aktualizovat"
        '
        'nmAutoRefresh
        '
        Appearance18.BorderColor = System.Drawing.Color.LightGray
        Me.nmAutoRefresh.Appearance = Appearance18
        Me.nmAutoRefresh.AutoSize = False
        Me.nmAutoRefresh.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance21.BorderColor = System.Drawing.Color.Transparent
        Me.nmAutoRefresh.ButtonAppearance = Appearance21
        Me.nmAutoRefresh.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.HighlightFlatBorderless
        Me.nmAutoRefresh.Enabled = False
        Me.nmAutoRefresh.FormatString = "#0"
        Me.nmAutoRefresh.Location = New System.Drawing.Point(91, 172)
        Me.nmAutoRefresh.MaskInput = "nnn"
        Me.nmAutoRefresh.MaxValue = 180
        Me.nmAutoRefresh.MinValue = 1
        Me.nmAutoRefresh.Name = "nmAutoRefresh"
        Me.nmAutoRefresh.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmAutoRefresh.Size = New System.Drawing.Size(56, 23)
        Me.nmAutoRefresh.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmAutoRefresh.TabIndex = 12
        Me.nmAutoRefresh.UseAppStyling = False
        Me.nmAutoRefresh.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAutoRefresh.Value = 10
        '
        'chkAuto
        '
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextVAlignAsString = "Middle"
        Me.chkAuto.Appearance = Appearance22
        Me.chkAuto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.Location = New System.Drawing.Point(8, 172)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(77, 23)
        Me.chkAuto.TabIndex = 13
        Me.chkAuto.Text = "Auto (min)"
        '
        'Timer1
        '
        '
        'ctlHPProjectInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.nmAutoRefresh)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.UltraPanel3)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.UltraPanel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ctlHPProjectInfo"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(329, 205)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.UltraPanel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.UltraPanel3.ResumeLayout(False)
        CType(Me.nmAutoRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCountActive_Waiting As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCountActive_Current As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCountActive_AfterDeadLine As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCountActive_Total As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFinished_Today As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFinished_LastWeek As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFinished_LastMonth As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFinished_Total As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel3 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nmAutoRefresh As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkAuto As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
