<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_Doklad
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblDoklad As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lblSupplierSeparator As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel3 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btnGet As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblUhrada As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblDoklad = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel()
        Me.lblUhrada = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSupplierSeparator = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPanel3 = New Infragistics.Win.Misc.UltraPanel()
        Me.btnGet = New Infragistics.Win.Misc.UltraButton()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnClear = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.UltraPanel2.ClientArea.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        Me.UltraPanel3.ClientArea.SuspendLayout()
        Me.UltraPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblDoklad
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblDoklad.Appearance = Appearance12
        Me.LblDoklad.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblDoklad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDoklad.Location = New System.Drawing.Point(0, 0)
        Me.LblDoklad.Name = "LblDoklad"
        Me.LblDoklad.Padding = New System.Drawing.Size(2, 0)
        Me.LblDoklad.Size = New System.Drawing.Size(111, 26)
        Me.LblDoklad.TabIndex = 131
        Me.LblDoklad.Text = "UltraLabel1"
        '
        'UltraPanel1
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.UltraPanel1.Appearance = Appearance2
        Me.UltraPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraPanel2)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(281, 30)
        Me.UltraPanel1.TabIndex = 314
        Me.UltraPanel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraPanel2
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraPanel2.Appearance = Appearance6
        '
        'UltraPanel2.ClientArea
        '
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblDoklad)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblUhrada)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblSupplierSeparator)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.UltraPanel3)
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(277, 26)
        Me.UltraPanel2.TabIndex = 1
        '
        'lblUhrada
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.Gainsboro
        Appearance7.ForeColor = System.Drawing.Color.DarkOrange
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblUhrada.Appearance = Appearance7
        Me.lblUhrada.AutoSize = True
        Me.lblUhrada.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblUhrada.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.lblUhrada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUhrada.Dock = System.Windows.Forms.DockStyle.Right
        Appearance13.FontData.UnderlineAsString = "True"
        Me.lblUhrada.HotTrackAppearance = Appearance13
        Me.lblUhrada.Location = New System.Drawing.Point(111, 0)
        Me.lblUhrada.Name = "lblUhrada"
        Me.lblUhrada.Padding = New System.Drawing.Size(2, 0)
        Me.lblUhrada.Size = New System.Drawing.Size(59, 26)
        Me.lblUhrada.TabIndex = 132
        Me.lblUhrada.Text = "Uhrazeno"
        Me.lblUhrada.UseAppStyling = False
        Me.lblUhrada.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblUhrada.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.lblUhrada.Visible = False
        '
        'lblSupplierSeparator
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.BackColor2 = System.Drawing.Color.Transparent
        Appearance1.ForeColor = System.Drawing.Color.Silver
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblSupplierSeparator.Appearance = Appearance1
        Me.lblSupplierSeparator.AutoSize = True
        Me.lblSupplierSeparator.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSupplierSeparator.Location = New System.Drawing.Point(170, 0)
        Me.lblSupplierSeparator.Name = "lblSupplierSeparator"
        Me.lblSupplierSeparator.Size = New System.Drawing.Size(7, 26)
        Me.lblSupplierSeparator.TabIndex = 6
        Me.lblSupplierSeparator.Text = "|"
        '
        'UltraPanel3
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraPanel3.Appearance = Appearance8
        Me.UltraPanel3.AutoSize = True
        '
        'UltraPanel3.ClientArea
        '
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnGet)
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnAdd)
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnClear)
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnEdit)
        Me.UltraPanel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraPanel3.Location = New System.Drawing.Point(177, 0)
        Me.UltraPanel3.Name = "UltraPanel3"
        Me.UltraPanel3.Size = New System.Drawing.Size(100, 26)
        Me.UltraPanel3.TabIndex = 3
        '
        'btnGet
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.BackColor2 = System.Drawing.Color.Transparent
        Appearance3.Image = Global.Core.My.Resources.Resources.Find_16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Middle"
        Me.btnGet.Appearance = Appearance3
        Me.btnGet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnGet.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnGet.Location = New System.Drawing.Point(0, 0)
        Me.btnGet.Name = "btnGet"
        Me.btnGet.ShowFocusRect = False
        Me.btnGet.ShowOutline = False
        Me.btnGet.Size = New System.Drawing.Size(25, 26)
        Me.btnGet.TabIndex = 3
        Me.btnGet.TabStop = False
        Me.btnGet.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAdd
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.BackColor2 = System.Drawing.Color.Transparent
        Appearance9.Image = Global.Core.My.Resources.Resources.Sklad_Plus_16
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.btnAdd.Appearance = Appearance9
        Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAdd.Location = New System.Drawing.Point(25, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.ShowFocusRect = False
        Me.btnAdd.ShowOutline = False
        Me.btnAdd.Size = New System.Drawing.Size(25, 26)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.TabStop = False
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnAdd.Visible = False
        '
        'btnClear
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BackColor2 = System.Drawing.Color.Transparent
        Appearance10.Image = Global.Core.My.Resources.Resources.close_16_c1
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.btnClear.Appearance = Appearance10
        Me.btnClear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.Location = New System.Drawing.Point(50, 0)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.ShowFocusRect = False
        Me.btnClear.ShowOutline = False
        Me.btnClear.Size = New System.Drawing.Size(25, 26)
        Me.btnClear.TabIndex = 4
        Me.btnClear.TabStop = False
        Me.btnClear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.BackColor2 = System.Drawing.Color.Transparent
        Appearance11.Image = Global.Core.My.Resources.Resources.Shortcut_16
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance11.TextVAlignAsString = "Middle"
        Me.btnEdit.Appearance = Appearance11
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnEdit.Location = New System.Drawing.Point(75, 0)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.ShowFocusRect = False
        Me.btnEdit.ShowOutline = False
        Me.btnEdit.Size = New System.Drawing.Size(25, 26)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.TabStop = False
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AX_Doklad
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.UltraPanel1)
        Me.Name = "AX_Doklad"
        Me.Size = New System.Drawing.Size(281, 30)
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.PerformLayout()
        Me.UltraPanel2.ResumeLayout(False)
        Me.UltraPanel3.ClientArea.ResumeLayout(False)
        Me.UltraPanel3.ResumeLayout(False)
        Me.UltraPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
