<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Predkontace_Polozky_Prodej
    Inherits System.Windows.Forms.Form

    'Overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Material As Core.AX_Predkontace
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_ASTMinus As Core.AX_Predkontace
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_ASTPlus As Core.AX_Predkontace
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Cenina As Core.AX_Predkontace
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Sleva As Core.AX_Predkontace
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Sluzby As Core.AX_Predkontace
    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Zbozi As Core.AX_Predkontace
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Material_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_ASTMinus_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_ASTPlus_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Cenina_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Sleva_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Sluzby_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Zbozi_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Korekce_MD As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Korekce_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Text As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Text_DL As Core.AX_Predkontace

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Add_Predkontace_Polozky_Prodej))
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Material = New Core.AX_Predkontace()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_ASTMinus = New Core.AX_Predkontace()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_ASTPlus = New Core.AX_Predkontace()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Cenina = New Core.AX_Predkontace()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Text = New Core.AX_Predkontace()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Korekce_MD = New Core.AX_Predkontace()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Sleva = New Core.AX_Predkontace()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Sluzby = New Core.AX_Predkontace()
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Predkontace_Zbozi = New Core.AX_Predkontace()
        Me.AX_Predkontace_Material_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_ASTMinus_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_ASTPlus_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Cenina_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Text_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Korekce_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Sleva_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Sluzby_DL = New Core.AX_Predkontace()
        Me.AX_Predkontace_Zbozi_DL = New Core.AX_Predkontace()
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(428, 248)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 29
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(346, 248)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 28
        Me.BtnOK.Text = "Uložit"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(230, 20)
        Me.Label10.TabIndex = 71
        Me.Label10.Text = "Primární účet pro materiál :"
        Me.Label10.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Material
        '
        Me.AX_Predkontace_Material.isReadOnly = False
        Me.AX_Predkontace_Material.Location = New System.Drawing.Point(242, 50)
        Me.AX_Predkontace_Material.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Material.Name = "AX_Predkontace_Material"
        Me.AX_Predkontace_Material.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Material.TabIndex = 70
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 196)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(230, 20)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "AST Příplatek (-) :"
        Me.Label9.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_ASTMinus
        '
        Me.AX_Predkontace_ASTMinus.isReadOnly = False
        Me.AX_Predkontace_ASTMinus.Location = New System.Drawing.Point(242, 194)
        Me.AX_Predkontace_ASTMinus.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTMinus.Name = "AX_Predkontace_ASTMinus"
        Me.AX_Predkontace_ASTMinus.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTMinus.TabIndex = 68
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 172)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(230, 20)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "AST Příplatek (+) :"
        Me.Label8.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_ASTPlus
        '
        Me.AX_Predkontace_ASTPlus.isReadOnly = False
        Me.AX_Predkontace_ASTPlus.Location = New System.Drawing.Point(242, 170)
        Me.AX_Predkontace_ASTPlus.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTPlus.Name = "AX_Predkontace_ASTPlus"
        Me.AX_Predkontace_ASTPlus.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTPlus.TabIndex = 66
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(230, 20)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Primární účet pro ceniny :"
        Me.Label7.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Cenina
        '
        Me.AX_Predkontace_Cenina.isReadOnly = False
        Me.AX_Predkontace_Cenina.Location = New System.Drawing.Point(242, 122)
        Me.AX_Predkontace_Cenina.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Cenina.Name = "AX_Predkontace_Cenina"
        Me.AX_Predkontace_Cenina.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Cenina.TabIndex = 64
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(230, 20)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Primární účet pro ostatní (text) :"
        Me.Label6.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Text
        '
        Me.AX_Predkontace_Text.isReadOnly = False
        Me.AX_Predkontace_Text.Location = New System.Drawing.Point(242, 146)
        Me.AX_Predkontace_Text.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Text.Name = "AX_Predkontace_Text"
        Me.AX_Predkontace_Text.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Text.TabIndex = 62
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(230, 20)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Primární účet pro korekci (zaokrouhlení) :"
        Me.Label5.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Korekce_MD
        '
        Me.AX_Predkontace_Korekce_MD.isReadOnly = False
        Me.AX_Predkontace_Korekce_MD.Location = New System.Drawing.Point(242, 218)
        Me.AX_Predkontace_Korekce_MD.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Korekce_MD.Name = "AX_Predkontace_Korekce_MD"
        Me.AX_Predkontace_Korekce_MD.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Korekce_MD.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(230, 20)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Primární účet pro sleva :"
        Me.Label3.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Sleva
        '
        Me.AX_Predkontace_Sleva.isReadOnly = False
        Me.AX_Predkontace_Sleva.Location = New System.Drawing.Point(242, 98)
        Me.AX_Predkontace_Sleva.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sleva.Name = "AX_Predkontace_Sleva"
        Me.AX_Predkontace_Sleva.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sleva.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 20)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Primární účet pro služby :"
        Me.Label1.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Sluzby
        '
        Me.AX_Predkontace_Sluzby.isReadOnly = False
        Me.AX_Predkontace_Sluzby.Location = New System.Drawing.Point(242, 74)
        Me.AX_Predkontace_Sluzby.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sluzby.Name = "AX_Predkontace_Sluzby"
        Me.AX_Predkontace_Sluzby.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sluzby.TabIndex = 52
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(230, 20)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "Primární účet pro zboží :"
        Me.Label22.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Zbozi
        '
        Me.AX_Predkontace_Zbozi.isReadOnly = False
        Me.AX_Predkontace_Zbozi.Location = New System.Drawing.Point(242, 26)
        Me.AX_Predkontace_Zbozi.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zbozi.Name = "AX_Predkontace_Zbozi"
        Me.AX_Predkontace_Zbozi.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zbozi.TabIndex = 50
        '
        'AX_Predkontace_Material_DL
        '
        Me.AX_Predkontace_Material_DL.isReadOnly = False
        Me.AX_Predkontace_Material_DL.Location = New System.Drawing.Point(376, 50)
        Me.AX_Predkontace_Material_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Material_DL.Name = "AX_Predkontace_Material_DL"
        Me.AX_Predkontace_Material_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Material_DL.TabIndex = 82
        '
        'AX_Predkontace_ASTMinus_DL
        '
        Me.AX_Predkontace_ASTMinus_DL.isReadOnly = False
        Me.AX_Predkontace_ASTMinus_DL.Location = New System.Drawing.Point(376, 194)
        Me.AX_Predkontace_ASTMinus_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTMinus_DL.Name = "AX_Predkontace_ASTMinus_DL"
        Me.AX_Predkontace_ASTMinus_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTMinus_DL.TabIndex = 81
        '
        'AX_Predkontace_ASTPlus_DL
        '
        Me.AX_Predkontace_ASTPlus_DL.isReadOnly = False
        Me.AX_Predkontace_ASTPlus_DL.Location = New System.Drawing.Point(376, 170)
        Me.AX_Predkontace_ASTPlus_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTPlus_DL.Name = "AX_Predkontace_ASTPlus_DL"
        Me.AX_Predkontace_ASTPlus_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTPlus_DL.TabIndex = 80
        '
        'AX_Predkontace_Cenina_DL
        '
        Me.AX_Predkontace_Cenina_DL.isReadOnly = False
        Me.AX_Predkontace_Cenina_DL.Location = New System.Drawing.Point(376, 122)
        Me.AX_Predkontace_Cenina_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Cenina_DL.Name = "AX_Predkontace_Cenina_DL"
        Me.AX_Predkontace_Cenina_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Cenina_DL.TabIndex = 79
        '
        'AX_Predkontace_Text_DL
        '
        Me.AX_Predkontace_Text_DL.isReadOnly = False
        Me.AX_Predkontace_Text_DL.Location = New System.Drawing.Point(376, 146)
        Me.AX_Predkontace_Text_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Text_DL.Name = "AX_Predkontace_Text_DL"
        Me.AX_Predkontace_Text_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Text_DL.TabIndex = 78
        '
        'AX_Predkontace_Korekce_DL
        '
        Me.AX_Predkontace_Korekce_DL.isReadOnly = False
        Me.AX_Predkontace_Korekce_DL.Location = New System.Drawing.Point(376, 218)
        Me.AX_Predkontace_Korekce_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Korekce_DL.Name = "AX_Predkontace_Korekce_DL"
        Me.AX_Predkontace_Korekce_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Korekce_DL.TabIndex = 77
        '
        'AX_Predkontace_Sleva_DL
        '
        Me.AX_Predkontace_Sleva_DL.isReadOnly = False
        Me.AX_Predkontace_Sleva_DL.Location = New System.Drawing.Point(376, 98)
        Me.AX_Predkontace_Sleva_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sleva_DL.Name = "AX_Predkontace_Sleva_DL"
        Me.AX_Predkontace_Sleva_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sleva_DL.TabIndex = 75
        '
        'AX_Predkontace_Sluzby_DL
        '
        Me.AX_Predkontace_Sluzby_DL.isReadOnly = False
        Me.AX_Predkontace_Sluzby_DL.Location = New System.Drawing.Point(376, 74)
        Me.AX_Predkontace_Sluzby_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sluzby_DL.Name = "AX_Predkontace_Sluzby_DL"
        Me.AX_Predkontace_Sluzby_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sluzby_DL.TabIndex = 73
        '
        'AX_Predkontace_Zbozi_DL
        '
        Me.AX_Predkontace_Zbozi_DL.isReadOnly = False
        Me.AX_Predkontace_Zbozi_DL.Location = New System.Drawing.Point(376, 26)
        Me.AX_Predkontace_Zbozi_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zbozi_DL.Name = "AX_Predkontace_Zbozi_DL"
        Me.AX_Predkontace_Zbozi_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zbozi_DL.TabIndex = 72
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(242, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 20)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "MD :"
        Me.Label11.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(376, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 20)
        Me.Label12.TabIndex = 84
        Me.Label12.Text = "DL :"
        Me.Label12.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'Add_Predkontace_Polozky_Prodej
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(516, 282)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.AX_Predkontace_Material_DL)
        Me.Controls.Add(Me.AX_Predkontace_ASTMinus_DL)
        Me.Controls.Add(Me.AX_Predkontace_ASTPlus_DL)
        Me.Controls.Add(Me.AX_Predkontace_Cenina_DL)
        Me.Controls.Add(Me.AX_Predkontace_Text_DL)
        Me.Controls.Add(Me.AX_Predkontace_Korekce_DL)
        Me.Controls.Add(Me.AX_Predkontace_Sleva_DL)
        Me.Controls.Add(Me.AX_Predkontace_Sluzby_DL)
        Me.Controls.Add(Me.AX_Predkontace_Zbozi_DL)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.AX_Predkontace_Material)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.AX_Predkontace_ASTMinus)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.AX_Predkontace_ASTPlus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.AX_Predkontace_Cenina)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.AX_Predkontace_Text)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.AX_Predkontace_Korekce_MD)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.AX_Predkontace_Sleva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AX_Predkontace_Sluzby)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.AX_Predkontace_Zbozi)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Predkontace_Polozky_Prodej"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Primární účty položek - prodej"
        Me.ResumeLayout(False)

    End Sub
End Class
