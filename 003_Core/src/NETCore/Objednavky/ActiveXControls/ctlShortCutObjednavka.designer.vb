Namespace NETCore.Objednavky.ActiveXControls
Partial Class ctlShortCutObjednavka
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnGet = New Infragistics.Win.Misc.UltraButton
        Me.btnClear = New Infragistics.Win.Misc.UltraButton
        Me.BtnEdit = New Infragistics.Win.Misc.UltraButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblDoklad = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'BtnGet
        '
        Appearance1.Image = My.Resources.Resources.Find_16
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnGet.Appearance = Appearance1
        Me.BtnGet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnGet.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnGet.Location = New System.Drawing.Point(360, 0)
        Me.BtnGet.Name = "BtnGet"
        Me.BtnGet.Size = New System.Drawing.Size(24, 22)
        Me.BtnGet.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.BtnGet, "Hledat doklad")
        '
        'btnClear
        '
        Appearance27.Image = My.Resources.Resources.Delete
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnClear.Appearance = Appearance27
        Me.btnClear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.Location = New System.Drawing.Point(406, 0)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(22, 22)
        Me.btnClear.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.btnClear, "Zrušit nastavený doklad")
        '
        'BtnEdit
        '
        Appearance4.Image = My.Resources.Resources.Zastupce
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnEdit.Appearance = Appearance4
        Me.BtnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnEdit.Location = New System.Drawing.Point(384, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.ShowOutline = False
        Me.BtnEdit.Size = New System.Drawing.Size(22, 22)
        Me.BtnEdit.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.BtnEdit, "Skok do dokladu")
        '
        'LblDoklad
        '
        Me.LblDoklad.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblDoklad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDoklad.Location = New System.Drawing.Point(0, 0)
        Me.LblDoklad.Name = "LblDoklad"
        Me.LblDoklad.Size = New System.Drawing.Size(360, 22)
        Me.LblDoklad.TabIndex = 131
        Me.LblDoklad.Text = "UltraLabel1"
        '
        'ctlShortCutObjednavka
        '
        Me.Controls.Add(Me.LblDoklad)
        Me.Controls.Add(Me.BtnGet)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.btnClear)
        Me.Name = "ctlShortCutObjednavka"
        Me.Size = New System.Drawing.Size(428, 22)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
