Namespace Setting
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNastaveni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTreeNode1 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode2 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode3 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode4 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode5 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode6 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode7 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode8 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode9 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode10 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode11 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode12 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode13 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode14 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode15 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode16 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode17 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode18 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode19 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode20 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode21 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode22 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode23 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode24 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode25 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode26 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode27 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode28 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode29 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode30 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode31 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode32 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode33 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode34 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode35 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode36 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode37 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode38 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode39 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode40 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode41 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode42 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode43 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode44 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode45 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode46 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode47 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode48 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode49 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode50 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode51 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode52 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode53 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode54 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode55 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode56 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode57 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode58 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode59 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode60 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode61 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode62 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode63 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode64 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode65 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode66 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode67 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode68 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode69 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode70 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode71 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode72 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode73 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode74 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode75 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode76 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim UltraTreeNode77 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode()
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.TxtAdrVypisy = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label20 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabbedMdiManager1 = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.treeMenu = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnCurrentSetting = New System.Windows.Forms.Panel()
        Me.gbSaving = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        CType(Me.TxtAdrVypisy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.treeMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.gbSaving.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(628, 16)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(74, 20)
        Me.BtnBrowse.TabIndex = 111
        Me.BtnBrowse.Text = "Procházet"
        '
        'TxtAdrVypisy
        '
        Me.TxtAdrVypisy.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtAdrVypisy.Location = New System.Drawing.Point(0, 0)
        Me.TxtAdrVypisy.Name = "TxtAdrVypisy"
        Me.TxtAdrVypisy.Size = New System.Drawing.Size(442, 19)
        Me.TxtAdrVypisy.TabIndex = 110
        '
        'Label20
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label20.Appearance = Appearance1
        Me.Label20.Location = New System.Drawing.Point(8, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(172, 18)
        Me.Label20.TabIndex = 109
        '
        'UltraTabbedMdiManager1
        '
        Me.UltraTabbedMdiManager1.MdiParent = Me
        Me.UltraTabbedMdiManager1.SplitterBorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraTabbedMdiManager1.SplitterWidth = 3
        Me.UltraTabbedMdiManager1.TabGroupSettings.InterTabSpacing = New Infragistics.Win.DefaultableInteger(0)
        Me.UltraTabbedMdiManager1.TabGroupSettings.ScrollArrowStyle = CType(3, Infragistics.Win.UltraWinTabs.ScrollArrowStyle)
        Me.UltraTabbedMdiManager1.TabSettings.HotTrack = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraTabbedMdiManager1.TabSettings.TabCloseAction = Infragistics.Win.UltraWinTabbedMdi.MdiTabCloseAction.Close
        '
        'treeMenu
        '
        Appearance2.FontData.Name = "Tahoma"
        Me.treeMenu.Appearance = Appearance2
        Me.treeMenu.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.treeMenu.DisplayStyle = CType(2, Infragistics.Win.UltraWinTree.UltraTreeDisplayStyle)
        Me.treeMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.treeMenu.HideExpansionIndicators = CType(1, Infragistics.Win.UltraWinTree.HideExpansionIndicators)
        Me.treeMenu.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.treeMenu.Location = New System.Drawing.Point(0, 0)
        Me.treeMenu.Name = "treeMenu"
        Me.treeMenu.NodeConnectorColor = System.Drawing.SystemColors.ControlDark
        Me.treeMenu.NodeConnectorStyle = CType(1, Infragistics.Win.UltraWinTree.NodeConnectorStyle)
        UltraTreeNode2.Key = "BP_BankovniUcty"
        UltraTreeNode2.Tag = "<LS:2158#>"
        UltraTreeNode2.Text = "Bankovní účty"
        UltraTreeNode3.Key = "BP_Banka"
        UltraTreeNode3.Tag = "<LS:2159#>"
        UltraTreeNode3.Text = "Nastavení banky"
        UltraTreeNode4.Key = "BP_Pokladna"
        UltraTreeNode4.Tag = "<LS:2160#>"
        UltraTreeNode4.Text = "Nastavení pokladen"
        UltraTreeNode1.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode2, UltraTreeNode3, UltraTreeNode4})
        UltraTreeNode1.Tag = "<LS:2157#>"
        UltraTreeNode1.Text = "Banka & pokladna (3)"
        UltraTreeNode6.Key = "BP_NastaveniBonusu"
        UltraTreeNode6.Tag = "<LS:2199#>"
        UltraTreeNode6.Text = "Nastavení bonusů"
        UltraTreeNode5.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode6})
        UltraTreeNode5.Tag = "<LS:2198#>"
        UltraTreeNode5.Text = "Bonusový program"
        UltraTreeNode8.Key = "akce_terminaly"
        UltraTreeNode8.Tag = "<LS:2185#>"
        UltraTreeNode8.Text = "Docházkové terminály"
        UltraTreeNode9.Key = "smeny"
        UltraTreeNode9.Tag = "<LS:2186#>"
        UltraTreeNode9.Text = "Pracovní směny"
        UltraTreeNode7.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode8, UltraTreeNode9})
        UltraTreeNode7.Tag = "<LS:2184#>"
        UltraTreeNode7.Text = "Docházkový systém (2)"
        UltraTreeNode11.Key = "DF_AutoFakturace"
        UltraTreeNode11.Tag = "<LS:2151#>"
        UltraTreeNode11.Text = "Automatická fakturace"
        UltraTreeNode12.Key = "DF_Automat"
        UltraTreeNode12.Tag = "<LS:2152#>"
        UltraTreeNode12.Text = "Automatické položky"
        UltraTreeNode13.Key = "DF_MenaKurz"
        UltraTreeNode13.Tag = "<LS:2147#>"
        UltraTreeNode13.Text = "Měna & kurzy měn"
        UltraTreeNode14.Key = "DF_Prijate"
        UltraTreeNode14.Tag = "<LS:2148#>"
        UltraTreeNode14.Text = "Přijaté doklady"
        UltraTreeNode15.Key = "DF_Vydane"
        UltraTreeNode15.Tag = "<LS:2149#>"
        UltraTreeNode15.Text = "Vydané doklady"
        UltraTreeNode16.Key = "DF_FormyUhrady"
        UltraTreeNode16.Tag = "<LS:2153#>"
        UltraTreeNode16.Text = "Způsoby platby"
        UltraTreeNode10.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode11, UltraTreeNode12, UltraTreeNode13, UltraTreeNode14, UltraTreeNode15, UltraTreeNode16})
        UltraTreeNode10.Tag = "<LS:2146#>"
        UltraTreeNode10.Text = "Doklady & fakturace (7)"
        UltraTreeNode18.Key = "OS_Dopravy"
        UltraTreeNode18.Tag = "<LS:2169#>"
        UltraTreeNode18.Text = "Dopravní služby & dopravy"
        UltraTreeNode19.Key = "DOPRAVA_EXPORT"
        UltraTreeNode19.Tag = "<LS:2171#>"
        UltraTreeNode19.Text = "Exporty dopravců"
        UltraTreeNode20.Key = "OS_Vazby"
        UltraTreeNode20.Tag = "<LS:2170#>"
        UltraTreeNode20.Text = "Vazba dopravy na formu úhrady"
        UltraTreeNode17.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode18, UltraTreeNode19, UltraTreeNode20})
        UltraTreeNode17.Tag = "<LS:2168#>"
        UltraTreeNode17.Text = "Doprava & dopravní služby (3)"
        UltraTreeNode22.Key = "email"
        UltraTreeNode22.Text = "Nastavení systémového emailu"
        UltraTreeNode21.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode22})
        UltraTreeNode21.Text = "Email"
        UltraTreeNode24.Key = "SetCtecka"
        UltraTreeNode24.Tag = "<LS:2188#>"
        UltraTreeNode24.Text = "Konfigurace čtečky bezkontakt. karet"
        UltraTreeNode25.Key = "SetFiskal"
        UltraTreeNode25.Tag = "<LS:2191#>"
        UltraTreeNode25.Text = "Konfigurace fiskálního modulu"
        UltraTreeNode26.Key = "SetCallRecorder"
        UltraTreeNode26.Tag = "<LS:2190#>"
        UltraTreeNode26.Text = "Konfigurace nahrávácího zařízení tel. hovorů"
        UltraTreeNode27.Key = "SetPokladniSystemy"
        UltraTreeNode27.Tag = "<LS:3091#>"
        UltraTreeNode27.Text = "Konfigurace pokladních systémů"
        UltraTreeNode28.Key = "SetPBX"
        UltraTreeNode28.Tag = "<LS:2189#>"
        UltraTreeNode28.Text = "Konfigurace telefonní ústředny"
        UltraTreeNode23.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode24, UltraTreeNode25, UltraTreeNode26, UltraTreeNode27, UltraTreeNode28})
        UltraTreeNode23.Tag = "<LS:2187#>"
        UltraTreeNode23.Text = "Hardwarová podpora (4)"
        UltraTreeNode30.Key = "IP_Eshop"
        UltraTreeNode30.Tag = "<LS:2164#>"
        UltraTreeNode30.Text = "Internetový obchod"
        UltraTreeNode29.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode30})
        UltraTreeNode29.Tag = "<LS:2163#>"
        UltraTreeNode29.Text = "Internetový portál (1)"
        UltraTreeNode32.Key = "MG_Manager"
        UltraTreeNode32.Tag = "<LS:2136#>"
        UltraTreeNode32.Text = "Nastavení manageru"
        UltraTreeNode31.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode32})
        UltraTreeNode31.Tag = "<LS:2135#>"
        UltraTreeNode31.Text = "Kontaktní centrum (Manager)"
        UltraTreeNode34.Key = "OB_Odberatel"
        UltraTreeNode34.Tag = "<LS:2156#>"
        UltraTreeNode34.Text = "Objednávky odběratelů"
        UltraTreeNode35.Key = "OB_Dodavatel"
        UltraTreeNode35.Tag = "<LS:2155#>"
        UltraTreeNode35.Text = "Objednávky u dodavatelů"
        UltraTreeNode33.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode34, UltraTreeNode35})
        UltraTreeNode33.Tag = "<LS:2154#>"
        UltraTreeNode33.Text = "Objednávky (2)"
        UltraTreeNode37.Key = "SKLADYSTAVY"
        UltraTreeNode37.Tag = "<LS:2197#>"
        UltraTreeNode37.Text = "Importy stavu skladu dodavatele"
        UltraTreeNode38.Key = "OS_Tasks"
        UltraTreeNode38.Tag = "<LS:2194#>"
        UltraTreeNode38.Text = "Naplánované úlohy"
        UltraTreeNode39.Key = "OS_Ostatni"
        UltraTreeNode39.Tag = "<LS:2196#>"
        UltraTreeNode39.Text = "Ostatní"
        UltraTreeNode40.Key = "SetTecDoc"
        UltraTreeNode40.Tag = "<LS:2195#>"
        UltraTreeNode40.Text = "TecDoc"
        UltraTreeNode36.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode37, UltraTreeNode38, UltraTreeNode39, UltraTreeNode40})
        UltraTreeNode36.Tag = "<LS:2193#>"
        UltraTreeNode36.Text = "Ostatní nastavení"
        UltraTreeNode42.Key = "PRT_Zakaznici"
        UltraTreeNode42.Text = "Nastavení zákazníků"
        UltraTreeNode41.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode42})
        UltraTreeNode41.Text = "Partneři"
        UltraTreeNode44.Key = "PE_NavrhMezdSkupiny"
        UltraTreeNode44.Tag = "<LS:2162#>"
        UltraTreeNode44.Text = "Návrhář mezd"
        UltraTreeNode43.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode44})
        UltraTreeNode43.Tag = "<LS:2161#>"
        UltraTreeNode43.Text = "Personalistika (1)"
        UltraTreeNode46.Key = "RZ_Reklamace"
        UltraTreeNode46.Tag = "<LS:2166#>"
        UltraTreeNode46.Text = "Reklamace"
        UltraTreeNode47.Key = "RZ_ZPListy"
        UltraTreeNode47.Tag = "<LS:2167#>"
        UltraTreeNode47.Text = "Zpětné listy"
        UltraTreeNode45.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode46, UltraTreeNode47})
        UltraTreeNode45.Tag = "<LS:2165#>"
        UltraTreeNode45.Text = "Reklamace & zpětné listy (2)"
        UltraTreeNode49.Key = "solsarel_setlic"
        UltraTreeNode49.Text = "Nastavení licence"
        UltraTreeNode50.Key = "solsarel_SetCustomerLic"
        UltraTreeNode50.Text = "Přiřazení licencí"
        UltraTreeNode48.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode49, UltraTreeNode50})
        UltraTreeNode48.Text = "Servisní data Solsarel"
        UltraTreeNode51.Tag = "<LS:2192#>"
        UltraTreeNode51.Text = "Servisní funkce (0)"
        UltraTreeNode53.Key = "PS_Provozovna"
        UltraTreeNode53.Tag = "<LS:2139#>"
        UltraTreeNode53.Text = "Provozovny"
        UltraTreeNode54.Key = "PS_Sidlo"
        UltraTreeNode54.Tag = "<LS:2138#>"
        UltraTreeNode54.Text = "Sídlo firmy"
        UltraTreeNode55.Key = "PS_Strediska"
        UltraTreeNode55.Tag = "<LS:2140#>"
        UltraTreeNode55.Text = "Střediska"
        UltraTreeNode52.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode53, UltraTreeNode54, UltraTreeNode55})
        UltraTreeNode52.Tag = "<LS:2137#>"
        UltraTreeNode52.Text = "Sídlo, provozovny & sklad (3)"
        UltraTreeNode57.Key = "Export_StavSkladu"
        UltraTreeNode57.Text = "Export stavu skladů"
        UltraTreeNode58.Key = "SP_SkladKarty"
        UltraTreeNode58.Tag = "<LS:2143#>"
        UltraTreeNode58.Text = "Nastavení  skladových karet"
        UltraTreeNode59.Key = "SP_Produkty"
        UltraTreeNode59.Tag = "<LS:2142#>"
        UltraTreeNode59.Text = "Nastavení produktových karet"
        UltraTreeNode60.Key = "SP_Vydej"
        UltraTreeNode60.Tag = "<LS:2144#>"
        UltraTreeNode60.Text = "Příjem & výdej"
        UltraTreeNode61.Key = "SP_Sklady"
        UltraTreeNode61.Tag = "<LS:2145#>"
        UltraTreeNode61.Text = "Sklady"
        UltraTreeNode56.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode57, UltraTreeNode58, UltraTreeNode59, UltraTreeNode60, UltraTreeNode61})
        UltraTreeNode56.Tag = "<LS:2141#>"
        UltraTreeNode56.Text = "Sklad & produkty (4)"
        UltraTreeNode63.Key = "TT_Tisk"
        UltraTreeNode63.Tag = "<LS:2173#>"
        UltraTreeNode63.Text = "Nastavení tisku"
        UltraTreeNode64.Key = "TT_Tiskopisy"
        UltraTreeNode64.Tag = "<LS:2174#>"
        UltraTreeNode64.Text = "Správce tiskopisů"
        UltraTreeNode62.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode63, UltraTreeNode64})
        UltraTreeNode62.Tag = "<LS:2172#>"
        UltraTreeNode62.Text = "Tisk & tiskopisy (2)"
        UltraTreeNode66.Key = "DPH"
        UltraTreeNode66.Tag = "<LS:2181#>"
        UltraTreeNode66.Text = "Nastavení DPH"
        UltraTreeNode67.Key = "PREDKONTACE"
        UltraTreeNode67.Tag = "<LS:2180#>"
        UltraTreeNode67.Text = "Nastavení předkontací"
        UltraTreeNode68.Key = "ODPISSKUPINY"
        UltraTreeNode68.Tag = "<LS:2182#>"
        UltraTreeNode68.Text = "Odpisové skupiny majetku"
        UltraTreeNode69.Key = "OdpovedneOsoby"
        UltraTreeNode69.Tag = "<LS:2183#>"
        UltraTreeNode69.Text = "Odpovědné osoby"
        UltraTreeNode65.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode66, UltraTreeNode67, UltraTreeNode68, UltraTreeNode69})
        UltraTreeNode65.Tag = "<LS:2179#>"
        UltraTreeNode65.Text = "Účetnictví (4)"
        UltraTreeNode71.Key = "UZ_Nastaveni"
        UltraTreeNode71.Tag = "<LS:2178#>"
        UltraTreeNode71.Text = "Ostatní předvolby uživatelů"
        UltraTreeNode72.Key = "UZ_Skupiny"
        UltraTreeNode72.Tag = "<LS:2177#>"
        UltraTreeNode72.Text = "Skupiny uživatelů"
        UltraTreeNode73.Key = "UZ_Seznam"
        UltraTreeNode73.Tag = "<LS:2176#>"
        UltraTreeNode73.Text = "Uživatelé"
        UltraTreeNode70.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode71, UltraTreeNode72, UltraTreeNode73})
        UltraTreeNode70.Tag = "<LS:2175#>"
        UltraTreeNode70.Text = "Uživatelé systému (3)"
        UltraTreeNode75.Key = "ZN_AutomaticSeasonLock"
        UltraTreeNode75.Tag = "<LS:2134#>"
        UltraTreeNode75.Text = "Automatické uzamykaní období"
        UltraTreeNode76.Key = "ZN_CiselneRady"
        UltraTreeNode76.Tag = "<LS:2133#>"
        UltraTreeNode76.Text = "Číselné řady"
        UltraTreeNode77.Key = "ZN_Licence"
        UltraTreeNode77.Tag = "<LS:2132#>"
        UltraTreeNode77.Text = "Licence"
        UltraTreeNode74.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode75, UltraTreeNode76, UltraTreeNode77})
        UltraTreeNode74.Tag = "<LS:2131#>"
        UltraTreeNode74.Text = "Základní nastavení (3)"
        Me.treeMenu.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode1, UltraTreeNode5, UltraTreeNode7, UltraTreeNode10, UltraTreeNode17, UltraTreeNode21, UltraTreeNode23, UltraTreeNode29, UltraTreeNode31, UltraTreeNode33, UltraTreeNode36, UltraTreeNode41, UltraTreeNode43, UltraTreeNode45, UltraTreeNode48, UltraTreeNode51, UltraTreeNode52, UltraTreeNode56, UltraTreeNode62, UltraTreeNode65, UltraTreeNode70, UltraTreeNode74})
        Override1.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Appearance3.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance3.FontData.UnderlineAsString = "True"
        Override1.HotTrackingNodeAppearance = Appearance3
        Override1.Sort = CType(1, Infragistics.Win.UltraWinTree.SortType)
        Me.treeMenu.Override = Override1
        Me.treeMenu.Size = New System.Drawing.Size(255, 598)
        Me.treeMenu.TabIndex = 111
        Me.treeMenu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.pnCurrentSetting)
        Me.Panel1.Controls.Add(Me.gbSaving)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.treeMenu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 598)
        Me.Panel1.TabIndex = 113
        '
        'pnCurrentSetting
        '
        Me.pnCurrentSetting.BackColor = System.Drawing.SystemColors.Control
        Me.pnCurrentSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCurrentSetting.Location = New System.Drawing.Point(256, 0)
        Me.pnCurrentSetting.Name = "pnCurrentSetting"
        Me.pnCurrentSetting.Size = New System.Drawing.Size(688, 548)
        Me.pnCurrentSetting.TabIndex = 112
        '
        'gbSaving
        '
        Me.gbSaving.BackColor = System.Drawing.Color.Transparent
        Me.gbSaving.Controls.Add(Me.Panel3)
        Me.gbSaving.Controls.Add(Me.BtnCancel)
        Me.gbSaving.Controls.Add(Me.BtnOK)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
        Me.gbSaving.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbSaving.Location = New System.Drawing.Point(256, 548)
        Me.gbSaving.Name = "gbSaving"
        Me.gbSaving.Size = New System.Drawing.Size(688, 50)
        Me.gbSaving.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(688, 1)
        Me.Panel3.TabIndex = 408
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(602, 13)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 362
        Me.BtnCancel.Tag = "<LS:2201#>"
        Me.BtnCancel.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOK.Location = New System.Drawing.Point(524, 13)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 361
        Me.BtnOK.Tag = "<LS:2200#>"
        Me.BtnOK.Text = "Uložit"
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 50)
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(688, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 50)
        '
        '_Panel3_Toolbars_Dock_Area_Top
        '
        Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(688, 0)
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 50)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(688, 0)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(255, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 598)
        Me.Panel2.TabIndex = 407
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Globální nastavení systému"
        Me.AxCaption1.Description = "Můžete změnit globálí předvolby informačního systému, nastavit číselné řady a podobně."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.menu_nastaveni
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(944, 60)
        Me.AxCaption1.TabIndex = 112
        '
        'frmNastaveni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(944, 658)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxCaption1)
        Me.Name = "frmNastaveni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Globální nastavení "
        CType(Me.TxtAdrVypisy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.treeMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.gbSaving.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtAdrVypisy As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label20 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents treeMenu As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents pnCurrentSetting As System.Windows.Forms.Panel
    Friend WithEvents gbSaving As System.Windows.Forms.Panel
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabbedMdiManager1 As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
End Class
End Namespace
