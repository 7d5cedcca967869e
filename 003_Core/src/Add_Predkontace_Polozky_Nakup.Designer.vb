<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Predkontace_Polozky_Nakup
    Inherits System.Windows.Forms.Form

    'Formulář přepisuje metodu Dispose, aby vyčistil seznam součástí.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Vyžadováno Návrhářem Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Add_Predkontace_Polozky_Nakup))
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Zbozi = New Core.AX_Predkontace
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Sluzby = New Core.AX_Predkontace
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Spotreba = New Core.AX_Predkontace
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Sleva = New Core.AX_Predkontace
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Ostatni = New Core.AX_Predkontace
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Zaokrouhleni = New Core.AX_Predkontace
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Majetek = New Core.AX_Predkontace
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Cenina = New Core.AX_Predkontace
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_ASTPlus = New Core.AX_Predkontace
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_ASTMinus = New Core.AX_Predkontace
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_Material = New Core.AX_Predkontace
        Me.AX_Predkontace_Material_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_ASTMinus_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_ASTPlus_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Cenina_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Majetek_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Zaokrouhleni_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Ostatni_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Sleva_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Spotreba_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Sluzby_DL = New Core.AX_Predkontace
        Me.AX_Predkontace_Zbozi_DL = New Core.AX_Predkontace
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_KorekceDL = New Core.AX_Predkontace
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.AX_Predkontace_KorekceMD = New Core.AX_Predkontace
        Me.SuspendLayout()
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(202, 20)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Primární účet pro zboží :"
        Me.Label22.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Zbozi
        '
        Me.AX_Predkontace_Zbozi.isReadOnly = False
        Me.AX_Predkontace_Zbozi.Location = New System.Drawing.Point(212, 26)
        Me.AX_Predkontace_Zbozi.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zbozi.Name = "AX_Predkontace_Zbozi"
        Me.AX_Predkontace_Zbozi.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zbozi.TabIndex = 26
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(398, 342)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 29
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(316, 342)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 28
        Me.BtnOK.Text = "Uložit"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Primární účet pro služby :"
        Me.Label1.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Sluzby
        '
        Me.AX_Predkontace_Sluzby.isReadOnly = False
        Me.AX_Predkontace_Sluzby.Location = New System.Drawing.Point(212, 74)
        Me.AX_Predkontace_Sluzby.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sluzby.Name = "AX_Predkontace_Sluzby"
        Me.AX_Predkontace_Sluzby.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sluzby.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Primární účet pro spotřebu :"
        Me.Label2.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Spotreba
        '
        Me.AX_Predkontace_Spotreba.isReadOnly = False
        Me.AX_Predkontace_Spotreba.Location = New System.Drawing.Point(212, 98)
        Me.AX_Predkontace_Spotreba.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Spotreba.Name = "AX_Predkontace_Spotreba"
        Me.AX_Predkontace_Spotreba.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Spotreba.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(202, 20)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Primární účet pro sleva :"
        Me.Label3.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Sleva
        '
        Me.AX_Predkontace_Sleva.isReadOnly = False
        Me.AX_Predkontace_Sleva.Location = New System.Drawing.Point(212, 122)
        Me.AX_Predkontace_Sleva.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sleva.Name = "AX_Predkontace_Sleva"
        Me.AX_Predkontace_Sleva.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sleva.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(202, 20)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Primární účet pro ostatní :"
        Me.Label4.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Ostatni
        '
        Me.AX_Predkontace_Ostatni.isReadOnly = False
        Me.AX_Predkontace_Ostatni.Location = New System.Drawing.Point(212, 146)
        Me.AX_Predkontace_Ostatni.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Ostatni.Name = "AX_Predkontace_Ostatni"
        Me.AX_Predkontace_Ostatni.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Ostatni.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 20)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Primární účet pro zaokrouhlení :"
        Me.Label5.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Zaokrouhleni
        '
        Me.AX_Predkontace_Zaokrouhleni.isReadOnly = False
        Me.AX_Predkontace_Zaokrouhleni.Location = New System.Drawing.Point(212, 170)
        Me.AX_Predkontace_Zaokrouhleni.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zaokrouhleni.Name = "AX_Predkontace_Zaokrouhleni"
        Me.AX_Predkontace_Zaokrouhleni.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zaokrouhleni.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 20)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Primární účet pro majetek :"
        Me.Label6.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Majetek
        '
        Me.AX_Predkontace_Majetek.isReadOnly = False
        Me.AX_Predkontace_Majetek.Location = New System.Drawing.Point(212, 194)
        Me.AX_Predkontace_Majetek.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Majetek.Name = "AX_Predkontace_Majetek"
        Me.AX_Predkontace_Majetek.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Majetek.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(202, 20)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Primární účet pro ceniny :"
        Me.Label7.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Cenina
        '
        Me.AX_Predkontace_Cenina.isReadOnly = False
        Me.AX_Predkontace_Cenina.Location = New System.Drawing.Point(212, 218)
        Me.AX_Predkontace_Cenina.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Cenina.Name = "AX_Predkontace_Cenina"
        Me.AX_Predkontace_Cenina.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Cenina.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 20)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "AST Příplatek (+) :"
        Me.Label8.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_ASTPlus
        '
        Me.AX_Predkontace_ASTPlus.isReadOnly = False
        Me.AX_Predkontace_ASTPlus.Location = New System.Drawing.Point(212, 242)
        Me.AX_Predkontace_ASTPlus.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTPlus.Name = "AX_Predkontace_ASTPlus"
        Me.AX_Predkontace_ASTPlus.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTPlus.TabIndex = 44
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 268)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(202, 20)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "AST Příplatek (-) :"
        Me.Label9.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_ASTMinus
        '
        Me.AX_Predkontace_ASTMinus.isReadOnly = False
        Me.AX_Predkontace_ASTMinus.Location = New System.Drawing.Point(212, 266)
        Me.AX_Predkontace_ASTMinus.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTMinus.Name = "AX_Predkontace_ASTMinus"
        Me.AX_Predkontace_ASTMinus.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTMinus.TabIndex = 46
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(202, 20)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Primární účet pro materiál :"
        Me.Label10.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_Material
        '
        Me.AX_Predkontace_Material.isReadOnly = False
        Me.AX_Predkontace_Material.Location = New System.Drawing.Point(212, 50)
        Me.AX_Predkontace_Material.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Material.Name = "AX_Predkontace_Material"
        Me.AX_Predkontace_Material.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Material.TabIndex = 48
        '
        'AX_Predkontace_Material_DL
        '
        Me.AX_Predkontace_Material_DL.isReadOnly = False
        Me.AX_Predkontace_Material_DL.Location = New System.Drawing.Point(346, 50)
        Me.AX_Predkontace_Material_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Material_DL.Name = "AX_Predkontace_Material_DL"
        Me.AX_Predkontace_Material_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Material_DL.TabIndex = 60
        '
        'AX_Predkontace_ASTMinus_DL
        '
        Me.AX_Predkontace_ASTMinus_DL.isReadOnly = False
        Me.AX_Predkontace_ASTMinus_DL.Location = New System.Drawing.Point(346, 266)
        Me.AX_Predkontace_ASTMinus_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTMinus_DL.Name = "AX_Predkontace_ASTMinus_DL"
        Me.AX_Predkontace_ASTMinus_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTMinus_DL.TabIndex = 59
        '
        'AX_Predkontace_ASTPlus_DL
        '
        Me.AX_Predkontace_ASTPlus_DL.isReadOnly = False
        Me.AX_Predkontace_ASTPlus_DL.Location = New System.Drawing.Point(346, 242)
        Me.AX_Predkontace_ASTPlus_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_ASTPlus_DL.Name = "AX_Predkontace_ASTPlus_DL"
        Me.AX_Predkontace_ASTPlus_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_ASTPlus_DL.TabIndex = 58
        '
        'AX_Predkontace_Cenina_DL
        '
        Me.AX_Predkontace_Cenina_DL.isReadOnly = False
        Me.AX_Predkontace_Cenina_DL.Location = New System.Drawing.Point(346, 218)
        Me.AX_Predkontace_Cenina_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Cenina_DL.Name = "AX_Predkontace_Cenina_DL"
        Me.AX_Predkontace_Cenina_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Cenina_DL.TabIndex = 57
        '
        'AX_Predkontace_Majetek_DL
        '
        Me.AX_Predkontace_Majetek_DL.isReadOnly = False
        Me.AX_Predkontace_Majetek_DL.Location = New System.Drawing.Point(346, 194)
        Me.AX_Predkontace_Majetek_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Majetek_DL.Name = "AX_Predkontace_Majetek_DL"
        Me.AX_Predkontace_Majetek_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Majetek_DL.TabIndex = 56
        '
        'AX_Predkontace_Zaokrouhleni_DL
        '
        Me.AX_Predkontace_Zaokrouhleni_DL.isReadOnly = False
        Me.AX_Predkontace_Zaokrouhleni_DL.Location = New System.Drawing.Point(346, 170)
        Me.AX_Predkontace_Zaokrouhleni_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zaokrouhleni_DL.Name = "AX_Predkontace_Zaokrouhleni_DL"
        Me.AX_Predkontace_Zaokrouhleni_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zaokrouhleni_DL.TabIndex = 55
        '
        'AX_Predkontace_Ostatni_DL
        '
        Me.AX_Predkontace_Ostatni_DL.isReadOnly = False
        Me.AX_Predkontace_Ostatni_DL.Location = New System.Drawing.Point(346, 146)
        Me.AX_Predkontace_Ostatni_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Ostatni_DL.Name = "AX_Predkontace_Ostatni_DL"
        Me.AX_Predkontace_Ostatni_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Ostatni_DL.TabIndex = 54
        '
        'AX_Predkontace_Sleva_DL
        '
        Me.AX_Predkontace_Sleva_DL.isReadOnly = False
        Me.AX_Predkontace_Sleva_DL.Location = New System.Drawing.Point(346, 122)
        Me.AX_Predkontace_Sleva_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sleva_DL.Name = "AX_Predkontace_Sleva_DL"
        Me.AX_Predkontace_Sleva_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sleva_DL.TabIndex = 53
        '
        'AX_Predkontace_Spotreba_DL
        '
        Me.AX_Predkontace_Spotreba_DL.isReadOnly = False
        Me.AX_Predkontace_Spotreba_DL.Location = New System.Drawing.Point(346, 98)
        Me.AX_Predkontace_Spotreba_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Spotreba_DL.Name = "AX_Predkontace_Spotreba_DL"
        Me.AX_Predkontace_Spotreba_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Spotreba_DL.TabIndex = 52
        '
        'AX_Predkontace_Sluzby_DL
        '
        Me.AX_Predkontace_Sluzby_DL.isReadOnly = False
        Me.AX_Predkontace_Sluzby_DL.Location = New System.Drawing.Point(346, 74)
        Me.AX_Predkontace_Sluzby_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Sluzby_DL.Name = "AX_Predkontace_Sluzby_DL"
        Me.AX_Predkontace_Sluzby_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Sluzby_DL.TabIndex = 51
        '
        'AX_Predkontace_Zbozi_DL
        '
        Me.AX_Predkontace_Zbozi_DL.isReadOnly = False
        Me.AX_Predkontace_Zbozi_DL.Location = New System.Drawing.Point(346, 26)
        Me.AX_Predkontace_Zbozi_DL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_Zbozi_DL.Name = "AX_Predkontace_Zbozi_DL"
        Me.AX_Predkontace_Zbozi_DL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_Zbozi_DL.TabIndex = 50
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(348, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.TabIndex = 86
        Me.Label12.Text = "DL :"
        Me.Label12.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(212, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 20)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "MD :"
        Me.Label11.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_KorekceDL
        '
        Me.AX_Predkontace_KorekceDL.isReadOnly = False
        Me.AX_Predkontace_KorekceDL.Location = New System.Drawing.Point(346, 290)
        Me.AX_Predkontace_KorekceDL.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_KorekceDL.Name = "AX_Predkontace_KorekceDL"
        Me.AX_Predkontace_KorekceDL.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_KorekceDL.TabIndex = 89
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 292)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(202, 20)
        Me.Label13.TabIndex = 88
        Me.Label13.Text = "Korekce dokladu :"
        Me.Label13.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'AX_Predkontace_KorekceMD
        '
        Me.AX_Predkontace_KorekceMD.isReadOnly = False
        Me.AX_Predkontace_KorekceMD.Location = New System.Drawing.Point(212, 290)
        Me.AX_Predkontace_KorekceMD.Mode = Core.AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.AX_Predkontace_KorekceMD.Name = "AX_Predkontace_KorekceMD"
        Me.AX_Predkontace_KorekceMD.Size = New System.Drawing.Size(132, 22)
        Me.AX_Predkontace_KorekceMD.TabIndex = 87
        '
        'Add_Predkontace_Polozky_Nakup
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(486, 376)
        Me.Controls.Add(Me.AX_Predkontace_KorekceDL)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.AX_Predkontace_KorekceMD)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.AX_Predkontace_Material_DL)
        Me.Controls.Add(Me.AX_Predkontace_ASTMinus_DL)
        Me.Controls.Add(Me.AX_Predkontace_ASTPlus_DL)
        Me.Controls.Add(Me.AX_Predkontace_Cenina_DL)
        Me.Controls.Add(Me.AX_Predkontace_Majetek_DL)
        Me.Controls.Add(Me.AX_Predkontace_Zaokrouhleni_DL)
        Me.Controls.Add(Me.AX_Predkontace_Ostatni_DL)
        Me.Controls.Add(Me.AX_Predkontace_Sleva_DL)
        Me.Controls.Add(Me.AX_Predkontace_Spotreba_DL)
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
        Me.Controls.Add(Me.AX_Predkontace_Majetek)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.AX_Predkontace_Zaokrouhleni)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AX_Predkontace_Ostatni)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.AX_Predkontace_Sleva)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.AX_Predkontace_Spotreba)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AX_Predkontace_Sluzby)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.AX_Predkontace_Zbozi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Predkontace_Polozky_Nakup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Primární účty položek - nákup"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_Zbozi As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Sluzby As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Spotreba As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Sleva As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Ostatni As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Zaokrouhleni As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Majetek As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Cenina As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_ASTPlus As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_ASTMinus As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Material As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Material_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_ASTMinus_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_ASTPlus_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Cenina_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Majetek_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Zaokrouhleni_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Ostatni_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Sleva_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Spotreba_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Sluzby_DL As Core.AX_Predkontace
    Friend WithEvents AX_Predkontace_Zbozi_DL As Core.AX_Predkontace
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_KorekceDL As Core.AX_Predkontace
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AX_Predkontace_KorekceMD As Core.AX_Predkontace
End Class
