<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Polozka_Cross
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

    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Hledat As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Edit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Btn_Delete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txt_KodZbozi As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents cbo_Vyrobce As Infragistics.Win.UltraWinEditors.UltraComboEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn_Hledat = New Infragistics.Win.Misc.UltraButton
        Me.BtnAdd = New Infragistics.Win.Misc.UltraButton
        Me.btn_Edit = New Infragistics.Win.Misc.UltraButton
        Me.Btn_Delete = New Infragistics.Win.Misc.UltraButton
        Me.txt_KodZbozi = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.cbo_Vyrobce = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.txt_KodZbozi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbo_Vyrobce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(196, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 13
        Me.Label2.Tag = "<LS:2316#>"
        Me.Label2.Text = "Výrobce :"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(192, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 24)
        Me.Splitter1.TabIndex = 19
        Me.Splitter1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(450, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(4, 24)
        Me.Panel1.TabIndex = 18
        '
        'btn_Hledat
        '
        Appearance6.Image = Global.Core.My.Resources.Resources.Find_16
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance6.TextHAlignAsString = "Right"
        Me.btn_Hledat.Appearance = Appearance6
        Me.btn_Hledat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btn_Hledat.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_Hledat.Location = New System.Drawing.Point(454, 0)
        Me.btn_Hledat.Name = "btn_Hledat"
        Me.btn_Hledat.Size = New System.Drawing.Size(60, 24)
        Me.btn_Hledat.TabIndex = 14
        Me.btn_Hledat.Tag = "<LS:2321#>"
        Me.btn_Hledat.Text = "hledat"
        '
        'BtnAdd
        '
        Appearance4.Image = Global.Core.My.Resources.Resources._New
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance4.TextHAlignAsString = "Right"
        Me.BtnAdd.Appearance = Appearance4
        Me.BtnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnAdd.Location = New System.Drawing.Point(514, 0)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(24, 24)
        Me.BtnAdd.TabIndex = 15
        '
        'btn_Edit
        '
        Appearance5.Image = Global.Core.My.Resources.Resources.Zastupce
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance5.TextHAlignAsString = "Right"
        Me.btn_Edit.Appearance = Appearance5
        Me.btn_Edit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btn_Edit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_Edit.Location = New System.Drawing.Point(538, 0)
        Me.btn_Edit.Name = "btn_Edit"
        Me.btn_Edit.Size = New System.Drawing.Size(24, 24)
        Me.btn_Edit.TabIndex = 17
        '
        'Btn_Delete
        '
        Appearance7.Image = Global.Core.My.Resources.Resources.Delete
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance7.TextHAlignAsString = "Right"
        Me.Btn_Delete.Appearance = Appearance7
        Me.Btn_Delete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.Btn_Delete.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btn_Delete.Location = New System.Drawing.Point(562, 0)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(24, 24)
        Me.Btn_Delete.TabIndex = 16
        '
        'txt_KodZbozi
        '
        Me.txt_KodZbozi.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.txt_KodZbozi.Dock = System.Windows.Forms.DockStyle.Left
        Me.txt_KodZbozi.Location = New System.Drawing.Point(90, 0)
        Me.txt_KodZbozi.Name = "txt_KodZbozi"
        Me.txt_KodZbozi.Size = New System.Drawing.Size(102, 19)
        Me.txt_KodZbozi.TabIndex = 10
        '
        'Label1
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance8
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 24)
        Me.Label1.TabIndex = 12
        Me.Label1.Tag = "<LS:2315#>"
        Me.Label1.Text = "OEM číslo :"
        '
        'cbo_Vyrobce
        '
        Me.cbo_Vyrobce.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.cbo_Vyrobce.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cbo_Vyrobce.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_Vyrobce.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cbo_Vyrobce.Location = New System.Drawing.Point(292, 0)
        Me.cbo_Vyrobce.MaxDropDownItems = 15
        Me.cbo_Vyrobce.Name = "cbo_Vyrobce"
        Me.cbo_Vyrobce.Size = New System.Drawing.Size(158, 19)
        Me.cbo_Vyrobce.TabIndex = 20
        '
        'Polozka_Cross
        '
        Me.Controls.Add(Me.cbo_Vyrobce)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Hledat)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.btn_Edit)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.txt_KodZbozi)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Polozka_Cross"
        Me.Size = New System.Drawing.Size(586, 24)
        CType(Me.txt_KodZbozi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbo_Vyrobce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
