Partial Class Add_Kurz
    Inherits System.Windows.Forms.Form
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents Add_Kurz_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
#Region " Windows Form Designer generated code "
    Friend WithEvents CboMena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Kurz_CNB As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Mnozstvi As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Datum As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Kurz))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.CboMena = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Kurz_CNB = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Mnozstvi = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Datum = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Add_Kurz_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kurz_CNB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Mnozstvi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Kurz_Fill_Panel.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(275, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 323
        Me.BtnStorno.Tag = "<LS:601#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(197, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 322
        Me.BtnOK.Tag = "<LS:600#>"
        Me.BtnOK.Text = "Uložit"
        '
        'CboMena
        '
        Me.CboMena.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboMena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CboMena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboMena.Location = New System.Drawing.Point(124, 6)
        Me.CboMena.Name = "CboMena"
        Me.CboMena.Size = New System.Drawing.Size(218, 19)
        Me.CboMena.TabIndex = 324
        '
        'Label1
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance10
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(114, 20)
        Me.Label1.TabIndex = 327
        Me.Label1.Tag = "<LS:597#>"
        Me.Label1.Text = "Měna :"
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(114, 20)
        Me.Label2.TabIndex = 329
        Me.Label2.Tag = "<LS:598#>"
        Me.Label2.Text = "Kurz - ČNB :"
        '
        'nm_Kurz_CNB
        '
        Me.nm_Kurz_CNB.AutoSize = False
        Me.nm_Kurz_CNB.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Kurz_CNB.FormatString = "##0.000000"
        Me.nm_Kurz_CNB.Location = New System.Drawing.Point(124, 28)
        Me.nm_Kurz_CNB.MaskInput = "nnnn.nnnnnn"
        Me.nm_Kurz_CNB.Name = "nm_Kurz_CNB"
        Me.nm_Kurz_CNB.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Kurz_CNB.Size = New System.Drawing.Size(96, 20)
        Me.nm_Kurz_CNB.TabIndex = 328
        '
        'Label4
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance2
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(114, 20)
        Me.Label4.TabIndex = 333
        Me.Label4.Tag = "<LS:599#>"
        Me.Label4.Text = "Datum :"
        '
        'Label3
        '
        Appearance4.TextHAlignAsString = "Center"
        Me.Label3.Appearance = Appearance4
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(248, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(30, 18)
        Me.Label3.TabIndex = 335
        Me.Label3.Text = "*"
        '
        'nm_Mnozstvi
        '
        Me.nm_Mnozstvi.AutoSize = False
        Me.nm_Mnozstvi.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Mnozstvi.FormatString = "##0.0000"
        Me.nm_Mnozstvi.Location = New System.Drawing.Point(280, 28)
        Me.nm_Mnozstvi.MaskInput = "nnnn.nnnn"
        Me.nm_Mnozstvi.Name = "nm_Mnozstvi"
        Me.nm_Mnozstvi.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Mnozstvi.Size = New System.Drawing.Size(62, 20)
        Me.nm_Mnozstvi.TabIndex = 334
        '
        'Datum
        '
        Me.Datum.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.Datum.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.Datum.DateButtons.Add(DateButton1)
        Me.Datum.Location = New System.Drawing.Point(124, 50)
        Me.Datum.Name = "Datum"
        Me.Datum.NonAutoSizeHeight = 23
        Me.Datum.Size = New System.Drawing.Size(96, 21)
        Me.Datum.TabIndex = 336
        Me.Datum.Value = resources.GetObject("Datum.Value")
        '
        'InboxControlStyler1
        '
        '
        'Add_Kurz_Fill_Panel
        '
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.Panel6)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.Datum)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.nm_Mnozstvi)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.nm_Kurz_CNB)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Kurz_Fill_Panel.Controls.Add(Me.CboMena)
        Me.Add_Kurz_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Kurz_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Kurz_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_Kurz_Fill_Panel.Name = "Add_Kurz_Fill_Panel"
        Me.Add_Kurz_Fill_Panel.Size = New System.Drawing.Size(356, 143)
        Me.InboxControlStyler1.SetStyleSettings(Me.Add_Kurz_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Add_Kurz_Fill_Panel.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 99)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(356, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel6, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel6.TabIndex = 431
        '
        'UltraLabel7
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel7.Appearance = Appearance11
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(356, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_Kurz
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(356, 143)
        Me.Controls.Add(Me.Add_Kurz_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Kurz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Kurz"
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kurz_CNB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Mnozstvi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Datum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Kurz_Fill_Panel.ResumeLayout(False)
        Me.Add_Kurz_Fill_Panel.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
