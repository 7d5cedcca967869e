<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_ObchodniPripad
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnGet As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblDoklad As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnGet = New Infragistics.Win.Misc.UltraButton
        Me.btnClear = New Infragistics.Win.Misc.UltraButton
        Me.BtnEdit = New Infragistics.Win.Misc.UltraButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnNew = New Infragistics.Win.Misc.UltraButton
        Me.LblDoklad = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnGet
        '
        Appearance11.Image = My.Resources.Resources.Find_16
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnGet.Appearance = Appearance11
        Me.BtnGet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnGet.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnGet.Location = New System.Drawing.Point(356, 0)
        Me.BtnGet.Name = "BtnGet"
        Me.BtnGet.ShowOutline = False
        Me.BtnGet.Size = New System.Drawing.Size(24, 22)
        Me.BtnGet.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.BtnGet, "Vybrat ze seznamu")
        '
        'btnClear
        '
        Appearance12.Image = My.Resources.Resources.Delete
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnClear.Appearance = Appearance12
        Me.btnClear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.Location = New System.Drawing.Point(404, 0)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.ShowOutline = False
        Me.btnClear.Size = New System.Drawing.Size(24, 22)
        Me.btnClear.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.btnClear, "Zrušit nastavený obchodní případ")
        '
        'BtnEdit
        '
        Appearance13.Image = My.Resources.Resources.Zastupce
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnEdit.Appearance = Appearance13
        Me.BtnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnEdit.Location = New System.Drawing.Point(380, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.ShowOutline = False
        Me.BtnEdit.Size = New System.Drawing.Size(24, 22)
        Me.BtnEdit.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Skok do obchodního případu")
        '
        'BtnNew
        '
        Appearance16.Image = My.Resources.Resources._New
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnNew.Appearance = Appearance16
        Me.BtnNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnNew.Location = New System.Drawing.Point(332, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.ShowOutline = False
        Me.BtnNew.Size = New System.Drawing.Size(24, 22)
        Me.BtnNew.TabIndex = 132
        Me.ToolTip1.SetToolTip(Me.BtnNew, "Vytvořit nový")
        '
        'LblDoklad
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Arial"
        Appearance9.TextVAlignAsString = "Middle"
        Me.LblDoklad.Appearance = Appearance9
        Me.LblDoklad.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.LblDoklad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDoklad.Location = New System.Drawing.Point(6, 1)
        Me.LblDoklad.Name = "LblDoklad"
        Me.LblDoklad.Size = New System.Drawing.Size(325, 20)
        Me.LblDoklad.TabIndex = 131
        Me.LblDoklad.Text = "UltraLabel1"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel2.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraLabel2.Location = New System.Drawing.Point(1, 1)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Padding = New System.Drawing.Size(5, 0)
        Me.UltraLabel2.Size = New System.Drawing.Size(5, 20)
        Me.UltraLabel2.TabIndex = 306
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblDoklad)
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(332, 22)
        Me.Panel1.TabIndex = 307
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(1, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(330, 1)
        Me.Panel5.TabIndex = 310
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(1, 21)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(330, 1)
        Me.Panel4.TabIndex = 309
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1, 22)
        Me.Panel3.TabIndex = 308
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(331, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 22)
        Me.Panel2.TabIndex = 307
        '
        'AX_ObchodniPripad
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnGet)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.btnClear)
        Me.Name = "AX_ObchodniPripad"
        Me.Size = New System.Drawing.Size(428, 22)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
