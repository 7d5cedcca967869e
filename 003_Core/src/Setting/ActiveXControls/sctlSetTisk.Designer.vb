Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetTisk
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboParagon = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDobropisTuzemsky = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDobropisZahranicniSDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboFakturaZalohovaTuzemska = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboDobropisZahranicniBezDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboFakturaTuzemska = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboFakturaZalohovaZahranicni = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboFakturaZahranicniSDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboFakturaZahranicniBezDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkUctoZaloha = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUctoDobropis = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUctoParagon = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkUctoFaktura = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboZalFakturaproUcto = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboFakturaproUcto = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboParahonproUcto = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboDobropisproUcto = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkShowSelectReportDialogStockLabelPrint = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkStitekGenerateBarCode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTisk1ksStitku = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboSkladovyStitek = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.chkDocumentSendByEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtEmailFrom = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUkladatKopie = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Button1 = New Infragistics.Win.Misc.UltraButton()
        Me.TxtZalohaTisku = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkFiskalFillHeader = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkUseIxlezaVirtualPrinter = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkUsePrintServer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.SctlSetEmailing1 = New Core.Setting.ActiveXControls.sctlSetEmailing()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SctlVSRedirect1 = New Core.Setting.ActiveXControls.sctlVSRedirect()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.cboParagon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDobropisTuzemsky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDobropisZahranicniSDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFakturaZalohovaTuzemska, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDobropisZahranicniBezDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFakturaTuzemska, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFakturaZalohovaZahranicni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFakturaZahranicniSDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFakturaZahranicniBezDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.chkUctoZaloha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUctoDobropis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUctoParagon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUctoFaktura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZalFakturaproUcto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFakturaproUcto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboParahonproUcto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDobropisproUcto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chkShowSelectReportDialogStockLabelPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStitekGenerateBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTisk1ksStitku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSkladovyStitek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.chkDocumentSendByEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.chkUkladatKopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtZalohaTisku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.chkFiskalFillHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.chkUseIxlezaVirtualPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkUsePrintServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.cboParagon)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl1.Controls.Add(Me.cboDobropisTuzemsky)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.cboDobropisZahranicniSDPH)
        Me.UltraTabPageControl1.Controls.Add(Me.cboFakturaZalohovaTuzemska)
        Me.UltraTabPageControl1.Controls.Add(Me.cboDobropisZahranicniBezDPH)
        Me.UltraTabPageControl1.Controls.Add(Me.cboFakturaTuzemska)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl1.Controls.Add(Me.cboFakturaZalohovaZahranicni)
        Me.UltraTabPageControl1.Controls.Add(Me.cboFakturaZahranicniSDPH)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.cboFakturaZahranicniBezDPH)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(737, 397)
        '
        'UltraLabel8
        '
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance1
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(3, 251)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(248, 21)
        Me.UltraLabel8.TabIndex = 12
        Me.UltraLabel8.Tag = "<LS:1892#>"
        Me.UltraLabel8.Text = "Tiskopis pro paragon :"
        '
        'UltraLabel5
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance2
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(3, 164)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(248, 21)
        Me.UltraLabel5.TabIndex = 8
        Me.UltraLabel5.Tag = "<LS:1889#>"
        Me.UltraLabel5.Text = "Tiskopis pro tuzemský dobropis :"
        '
        'cboParagon
        '
        Me.cboParagon.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboParagon.Location = New System.Drawing.Point(257, 251)
        Me.cboParagon.Name = "cboParagon"
        Me.cboParagon.Size = New System.Drawing.Size(268, 21)
        Me.cboParagon.TabIndex = 13
        '
        'UltraLabel9
        '
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance3
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(3, 103)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(248, 21)
        Me.UltraLabel9.TabIndex = 13
        Me.UltraLabel9.Tag = "<LS:1887#>"
        Me.UltraLabel9.Text = "Tiskopis pro tuzemskou zálohovou fakturu :"
        '
        'cboDobropisTuzemsky
        '
        Me.cboDobropisTuzemsky.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboDobropisTuzemsky.Location = New System.Drawing.Point(257, 164)
        Me.cboDobropisTuzemsky.Name = "cboDobropisTuzemsky"
        Me.cboDobropisTuzemsky.Size = New System.Drawing.Size(268, 21)
        Me.cboDobropisTuzemsky.TabIndex = 11
        '
        'UltraLabel6
        '
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance4
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(3, 187)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(248, 21)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.Tag = "<LS:1890#>"
        Me.UltraLabel6.Text = "Tiskopis pro zahraniční dobropis s DPH :"
        '
        'Label1
        '
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance5
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:1884#>"
        Me.Label1.Text = "Tiskopis pro tuzemskou fakturu :"
        '
        'cboDobropisZahranicniSDPH
        '
        Me.cboDobropisZahranicniSDPH.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboDobropisZahranicniSDPH.Location = New System.Drawing.Point(257, 187)
        Me.cboDobropisZahranicniSDPH.Name = "cboDobropisZahranicniSDPH"
        Me.cboDobropisZahranicniSDPH.Size = New System.Drawing.Size(268, 21)
        Me.cboDobropisZahranicniSDPH.TabIndex = 12
        '
        'cboFakturaZalohovaTuzemska
        '
        Me.cboFakturaZalohovaTuzemska.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboFakturaZalohovaTuzemska.Location = New System.Drawing.Point(257, 103)
        Me.cboFakturaZalohovaTuzemska.Name = "cboFakturaZalohovaTuzemska"
        Me.cboFakturaZalohovaTuzemska.Size = New System.Drawing.Size(268, 21)
        Me.cboFakturaZalohovaTuzemska.TabIndex = 15
        '
        'cboDobropisZahranicniBezDPH
        '
        Me.cboDobropisZahranicniBezDPH.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboDobropisZahranicniBezDPH.Location = New System.Drawing.Point(257, 210)
        Me.cboDobropisZahranicniBezDPH.Name = "cboDobropisZahranicniBezDPH"
        Me.cboDobropisZahranicniBezDPH.Size = New System.Drawing.Size(268, 21)
        Me.cboDobropisZahranicniBezDPH.TabIndex = 13
        '
        'cboFakturaTuzemska
        '
        Me.cboFakturaTuzemska.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboFakturaTuzemska.Location = New System.Drawing.Point(257, 15)
        Me.cboFakturaTuzemska.Name = "cboFakturaTuzemska"
        Me.cboFakturaTuzemska.Size = New System.Drawing.Size(268, 21)
        Me.cboFakturaTuzemska.TabIndex = 3
        '
        'UltraLabel7
        '
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance6
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(3, 210)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(248, 21)
        Me.UltraLabel7.TabIndex = 10
        Me.UltraLabel7.Tag = "<LS:1891#>"
        Me.UltraLabel7.Text = "Tiskopis pro zahraniční dobropis bez DPH :"
        '
        'UltraLabel10
        '
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance7
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(3, 126)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(248, 21)
        Me.UltraLabel10.TabIndex = 14
        Me.UltraLabel10.Tag = "<LS:1888#>"
        Me.UltraLabel10.Text = "Tiskopis pro zahraniční zálohovou fakturu :"
        '
        'cboFakturaZalohovaZahranicni
        '
        Me.cboFakturaZalohovaZahranicni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboFakturaZalohovaZahranicni.Location = New System.Drawing.Point(257, 126)
        Me.cboFakturaZalohovaZahranicni.Name = "cboFakturaZalohovaZahranicni"
        Me.cboFakturaZalohovaZahranicni.Size = New System.Drawing.Size(268, 21)
        Me.cboFakturaZalohovaZahranicni.TabIndex = 16
        '
        'cboFakturaZahranicniSDPH
        '
        Me.cboFakturaZahranicniSDPH.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboFakturaZahranicniSDPH.Location = New System.Drawing.Point(257, 38)
        Me.cboFakturaZahranicniSDPH.Name = "cboFakturaZahranicniSDPH"
        Me.cboFakturaZahranicniSDPH.Size = New System.Drawing.Size(268, 21)
        Me.cboFakturaZahranicniSDPH.TabIndex = 4
        '
        'Label2
        '
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance8
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:1885#>"
        Me.Label2.Text = "Tiskopis pro zahraniční fakturu s DPH :"
        '
        'Label3
        '
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance9
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(3, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:1886#>"
        Me.Label3.Text = "Tiskopis pro zahraniční fakturu bez DPH :"
        '
        'cboFakturaZahranicniBezDPH
        '
        Me.cboFakturaZahranicniBezDPH.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboFakturaZahranicniBezDPH.Location = New System.Drawing.Point(257, 61)
        Me.cboFakturaZahranicniBezDPH.Name = "cboFakturaZahranicniBezDPH"
        Me.cboFakturaZahranicniBezDPH.Size = New System.Drawing.Size(268, 21)
        Me.cboFakturaZahranicniBezDPH.TabIndex = 5
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.chkUctoZaloha)
        Me.UltraTabPageControl2.Controls.Add(Me.chkUctoDobropis)
        Me.UltraTabPageControl2.Controls.Add(Me.chkUctoParagon)
        Me.UltraTabPageControl2.Controls.Add(Me.chkUctoFaktura)
        Me.UltraTabPageControl2.Controls.Add(Me.cboZalFakturaproUcto)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl2.Controls.Add(Me.cboFakturaproUcto)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl2.Controls.Add(Me.cboParahonproUcto)
        Me.UltraTabPageControl2.Controls.Add(Me.cboDobropisproUcto)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(737, 397)
        '
        'chkUctoZaloha
        '
        Me.chkUctoZaloha.Location = New System.Drawing.Point(462, 82)
        Me.chkUctoZaloha.Name = "chkUctoZaloha"
        Me.chkUctoZaloha.Size = New System.Drawing.Size(72, 21)
        Me.chkUctoZaloha.TabIndex = 11
        Me.chkUctoZaloha.Text = "Vypnout"
        '
        'chkUctoDobropis
        '
        Me.chkUctoDobropis.Location = New System.Drawing.Point(462, 59)
        Me.chkUctoDobropis.Name = "chkUctoDobropis"
        Me.chkUctoDobropis.Size = New System.Drawing.Size(72, 21)
        Me.chkUctoDobropis.TabIndex = 10
        Me.chkUctoDobropis.Text = "Vypnout"
        '
        'chkUctoParagon
        '
        Me.chkUctoParagon.Location = New System.Drawing.Point(462, 36)
        Me.chkUctoParagon.Name = "chkUctoParagon"
        Me.chkUctoParagon.Size = New System.Drawing.Size(72, 21)
        Me.chkUctoParagon.TabIndex = 9
        Me.chkUctoParagon.Text = "Vypnout"
        '
        'chkUctoFaktura
        '
        Me.chkUctoFaktura.Location = New System.Drawing.Point(462, 14)
        Me.chkUctoFaktura.Name = "chkUctoFaktura"
        Me.chkUctoFaktura.Size = New System.Drawing.Size(72, 21)
        Me.chkUctoFaktura.TabIndex = 8
        Me.chkUctoFaktura.Text = "Vypnout"
        '
        'cboZalFakturaproUcto
        '
        Me.cboZalFakturaproUcto.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZalFakturaproUcto.Location = New System.Drawing.Point(232, 82)
        Me.cboZalFakturaproUcto.Name = "cboZalFakturaproUcto"
        Me.cboZalFakturaproUcto.Size = New System.Drawing.Size(224, 21)
        Me.cboZalFakturaproUcto.TabIndex = 7
        '
        'UltraLabel1
        '
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance10
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 13)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(213, 21)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Tag = "<LS:1896#>"
        Me.UltraLabel1.Text = "Tiskopis pro fakturu :"
        '
        'UltraLabel2
        '
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance11
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(13, 82)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(213, 21)
        Me.UltraLabel2.TabIndex = 6
        Me.UltraLabel2.Tag = "<LS:1899#>"
        Me.UltraLabel2.Text = "Tiskopis pro zálohovou fakturu : "
        '
        'cboFakturaproUcto
        '
        Me.cboFakturaproUcto.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboFakturaproUcto.Location = New System.Drawing.Point(232, 13)
        Me.cboFakturaproUcto.Name = "cboFakturaproUcto"
        Me.cboFakturaproUcto.Size = New System.Drawing.Size(224, 21)
        Me.cboFakturaproUcto.TabIndex = 3
        '
        'UltraLabel3
        '
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 36)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(213, 21)
        Me.UltraLabel3.TabIndex = 1
        Me.UltraLabel3.Tag = "<LS:1897#>"
        Me.UltraLabel3.Text = "Tiskopis pro paragon :"
        '
        'cboParahonproUcto
        '
        Me.cboParahonproUcto.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboParahonproUcto.Location = New System.Drawing.Point(232, 36)
        Me.cboParahonproUcto.Name = "cboParahonproUcto"
        Me.cboParahonproUcto.Size = New System.Drawing.Size(224, 21)
        Me.cboParahonproUcto.TabIndex = 4
        '
        'cboDobropisproUcto
        '
        Me.cboDobropisproUcto.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboDobropisproUcto.Location = New System.Drawing.Point(232, 59)
        Me.cboDobropisproUcto.Name = "cboDobropisproUcto"
        Me.cboDobropisproUcto.Size = New System.Drawing.Size(224, 21)
        Me.cboDobropisproUcto.TabIndex = 5
        '
        'UltraLabel4
        '
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance13
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(13, 59)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(213, 21)
        Me.UltraLabel4.TabIndex = 2
        Me.UltraLabel4.Tag = "<LS:1898#>"
        Me.UltraLabel4.Text = "Tiskopis pro dobropis :"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.chkShowSelectReportDialogStockLabelPrint)
        Me.UltraTabPageControl4.Controls.Add(Me.chkStitekGenerateBarCode)
        Me.UltraTabPageControl4.Controls.Add(Me.chkTisk1ksStitku)
        Me.UltraTabPageControl4.Controls.Add(Me.cboSkladovyStitek)
        Me.UltraTabPageControl4.Controls.Add(Me.Label5)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(737, 397)
        '
        'chkShowSelectReportDialogStockLabelPrint
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.TextHAlignAsString = "Left"
        Me.chkShowSelectReportDialogStockLabelPrint.Appearance = Appearance14
        Me.chkShowSelectReportDialogStockLabelPrint.BackColor = System.Drawing.Color.Transparent
        Me.chkShowSelectReportDialogStockLabelPrint.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkShowSelectReportDialogStockLabelPrint.Location = New System.Drawing.Point(213, 116)
        Me.chkShowSelectReportDialogStockLabelPrint.Name = "chkShowSelectReportDialogStockLabelPrint"
        Me.chkShowSelectReportDialogStockLabelPrint.Size = New System.Drawing.Size(414, 37)
        Me.chkShowSelectReportDialogStockLabelPrint.TabIndex = 343
        Me.chkShowSelectReportDialogStockLabelPrint.Tag = ""
        Me.chkShowSelectReportDialogStockLabelPrint.Text = "Nepoužívat automatický tisk skladového štítku. Před tiskem nabídnout výběr tiskopisu a tiskárny"
        '
        'chkStitekGenerateBarCode
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Left"
        Me.chkStitekGenerateBarCode.Appearance = Appearance15
        Me.chkStitekGenerateBarCode.BackColor = System.Drawing.Color.Transparent
        Me.chkStitekGenerateBarCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkStitekGenerateBarCode.Location = New System.Drawing.Point(213, 73)
        Me.chkStitekGenerateBarCode.Name = "chkStitekGenerateBarCode"
        Me.chkStitekGenerateBarCode.Size = New System.Drawing.Size(268, 37)
        Me.chkStitekGenerateBarCode.TabIndex = 342
        Me.chkStitekGenerateBarCode.Tag = ""
        Me.chkStitekGenerateBarCode.Text = "Na štítku generovat čárový kód"
        '
        'chkTisk1ksStitku
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.TextHAlignAsString = "Left"
        Me.chkTisk1ksStitku.Appearance = Appearance16
        Me.chkTisk1ksStitku.BackColor = System.Drawing.Color.Transparent
        Me.chkTisk1ksStitku.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTisk1ksStitku.Location = New System.Drawing.Point(213, 40)
        Me.chkTisk1ksStitku.Name = "chkTisk1ksStitku"
        Me.chkTisk1ksStitku.Size = New System.Drawing.Size(376, 37)
        Me.chkTisk1ksStitku.TabIndex = 341
        Me.chkTisk1ksStitku.Tag = ""
        Me.chkTisk1ksStitku.Text = "Netisknout počet štítku dle dodaných kusů. Vytisknout pouze 1 ks skladového štítku. (Při příjmu čtečkou čár.kódů)"
        '
        'cboSkladovyStitek
        '
        Me.cboSkladovyStitek.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboSkladovyStitek.Location = New System.Drawing.Point(213, 15)
        Me.cboSkladovyStitek.Name = "cboSkladovyStitek"
        Me.cboSkladovyStitek.Size = New System.Drawing.Size(268, 21)
        Me.cboSkladovyStitek.TabIndex = 340
        '
        'Label5
        '
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.Label5.Appearance = Appearance17
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(14, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 21)
        Me.Label5.TabIndex = 339
        Me.Label5.Tag = ""
        Me.Label5.Text = "Výchozí tiskopis pro skladový štítek : "
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl8.Controls.Add(Me.chkDocumentSendByEmail)
        Me.UltraTabPageControl8.Controls.Add(Me.txtEmailFrom)
        Me.UltraTabPageControl8.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(737, 397)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox1.Controls.Add(Me.SctlSetEmailing1)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(7, 84)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(720, 296)
        Me.UltraGroupBox1.TabIndex = 291
        Me.UltraGroupBox1.Text = "Texty emailu"
        Me.UltraGroupBox1.ViewStyle = CType(1, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'chkDocumentSendByEmail
        '
        Me.chkDocumentSendByEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkDocumentSendByEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDocumentSendByEmail.Location = New System.Drawing.Point(159, 12)
        Me.chkDocumentSendByEmail.Name = "chkDocumentSendByEmail"
        Me.chkDocumentSendByEmail.Size = New System.Drawing.Size(363, 20)
        Me.chkDocumentSendByEmail.TabIndex = 290
        Me.chkDocumentSendByEmail.Tag = ""
        Me.chkDocumentSendByEmail.Text = "Umožnit odesílání dokumentů emailem "
        '
        'txtEmailFrom
        '
        Me.txtEmailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.txtEmailFrom.Location = New System.Drawing.Point(159, 36)
        Me.txtEmailFrom.Name = "txtEmailFrom"
        Me.txtEmailFrom.Size = New System.Drawing.Size(365, 19)
        Me.txtEmailFrom.TabIndex = 110
        '
        'UltraLabel11
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance18
        Me.UltraLabel11.Location = New System.Drawing.Point(7, 36)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(150, 20)
        Me.UltraLabel11.TabIndex = 109
        Me.UltraLabel11.Tag = ""
        Me.UltraLabel11.Text = "Email odesilatele :"
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Label4)
        Me.UltraTabPageControl9.Controls.Add(Me.chkUkladatKopie)
        Me.UltraTabPageControl9.Controls.Add(Me.Button1)
        Me.UltraTabPageControl9.Controls.Add(Me.TxtZalohaTisku)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(737, 397)
        '
        'Label4
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance19
        Me.Label4.Location = New System.Drawing.Point(7, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 109
        Me.Label4.Tag = "<LS:1902#>"
        Me.Label4.Text = "Adresář zálohu dokumentů :"
        '
        'chkUkladatKopie
        '
        Me.chkUkladatKopie.BackColor = System.Drawing.Color.Transparent
        Me.chkUkladatKopie.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUkladatKopie.Location = New System.Drawing.Point(159, 12)
        Me.chkUkladatKopie.Name = "chkUkladatKopie"
        Me.chkUkladatKopie.Size = New System.Drawing.Size(288, 20)
        Me.chkUkladatKopie.TabIndex = 290
        Me.chkUkladatKopie.Tag = "<LS:1901#>"
        Me.chkUkladatKopie.Text = "Ukládat kopie dokumentů"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(340, 63)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 34)
        Me.Button1.TabIndex = 111
        Me.Button1.Tag = "<LS:1903#>"
        Me.Button1.Text = "Procházet"
        '
        'TxtZalohaTisku
        '
        Me.TxtZalohaTisku.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtZalohaTisku.Location = New System.Drawing.Point(159, 38)
        Me.TxtZalohaTisku.Name = "TxtZalohaTisku"
        Me.TxtZalohaTisku.Size = New System.Drawing.Size(290, 19)
        Me.TxtZalohaTisku.TabIndex = 110
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.chkFiskalFillHeader)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(737, 397)
        '
        'chkFiskalFillHeader
        '
        Me.chkFiskalFillHeader.BackColor = System.Drawing.Color.Transparent
        Me.chkFiskalFillHeader.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFiskalFillHeader.Location = New System.Drawing.Point(14, 14)
        Me.chkFiskalFillHeader.Name = "chkFiskalFillHeader"
        Me.chkFiskalFillHeader.Size = New System.Drawing.Size(363, 20)
        Me.chkFiskalFillHeader.TabIndex = 291
        Me.chkFiskalFillHeader.Tag = ""
        Me.chkFiskalFillHeader.Text = "Při tisku přes fiskální modul tisknout hlavičku odběratele"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl5.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(737, 397)
        '
        'chkUseIxlezaVirtualPrinter
        '
        Me.chkUseIxlezaVirtualPrinter.BackColor = System.Drawing.Color.Transparent
        Me.chkUseIxlezaVirtualPrinter.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseIxlezaVirtualPrinter.Location = New System.Drawing.Point(15, 13)
        Me.chkUseIxlezaVirtualPrinter.Name = "chkUseIxlezaVirtualPrinter"
        Me.chkUseIxlezaVirtualPrinter.Size = New System.Drawing.Size(493, 20)
        Me.chkUseIxlezaVirtualPrinter.TabIndex = 292
        Me.chkUseIxlezaVirtualPrinter.Tag = ""
        Me.chkUseIxlezaVirtualPrinter.Text = "V seznamu tiskáren nabízet tiskárnu ""Ixleza Virtual Printer"" a ""Ixleza Virtual Printer Redirect"""
        '
        'ChkUsePrintServer
        '
        Me.ChkUsePrintServer.BackColor = System.Drawing.Color.Transparent
        Me.ChkUsePrintServer.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkUsePrintServer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ChkUsePrintServer.Location = New System.Drawing.Point(18, 438)
        Me.ChkUsePrintServer.Name = "ChkUsePrintServer"
        Me.ChkUsePrintServer.Size = New System.Drawing.Size(741, 24)
        Me.ChkUsePrintServer.TabIndex = 289
        Me.ChkUsePrintServer.Tag = "<LS:1905#>"
        Me.ChkUsePrintServer.Text = "Používat tiskový server"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(18, 15)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(741, 423)
        Me.UltraTabControl1.TabIndex = 311
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:1877#>"
        UltraTab1.Text = "Výchozí tiskopisy"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "<LS:1878#>"
        UltraTab2.Text = "Výchozí tiskopisy pro účetnictví"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "Skladové štítky"
        UltraTab4.TabPage = Me.UltraTabPageControl8
        UltraTab4.Text = "Odesílání emailem"
        UltraTab5.TabPage = Me.UltraTabPageControl9
        UltraTab5.Text = "Ukládání kopie"
        UltraTab6.TabPage = Me.UltraTabPageControl3
        UltraTab6.Text = "Fiskální modul"
        UltraTab7.TabPage = Me.UltraTabPageControl5
        UltraTab7.Text = "Ixleza Virtual Printer"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(737, 397)
        '
        'UltraGroupBox2
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.Appearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance21
        Me.UltraGroupBox2.ContentPadding.Bottom = 15
        Me.UltraGroupBox2.ContentPadding.Left = 15
        Me.UltraGroupBox2.ContentPadding.Right = 15
        Me.UltraGroupBox2.ContentPadding.Top = 15
        Me.UltraGroupBox2.Controls.Add(Me.UltraTabControl1)
        Me.UltraGroupBox2.Controls.Add(Me.ChkUsePrintServer)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(777, 480)
        Me.UltraGroupBox2.TabIndex = 276
        Me.UltraGroupBox2.Tag = ""
        '
        'SctlSetEmailing1
        '
        Me.SctlSetEmailing1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlSetEmailing1.Location = New System.Drawing.Point(3, 16)
        Me.SctlSetEmailing1.Name = "SctlSetEmailing1"
        Me.SctlSetEmailing1.p_GridLabelBackColor = System.Drawing.Color.Empty
        Me.SctlSetEmailing1.p_GridLabelForeColor = System.Drawing.Color.Empty
        Me.SctlSetEmailing1.p_GridLabelText = ""
        Me.SctlSetEmailing1.Size = New System.Drawing.Size(714, 277)
        Me.SctlSetEmailing1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkUseIxlezaVirtualPrinter)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(737, 44)
        Me.Panel1.TabIndex = 293
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SctlVSRedirect1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(737, 353)
        Me.Panel2.TabIndex = 294
        '
        'SctlVSRedirect1
        '
        Me.SctlVSRedirect1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlVSRedirect1.Location = New System.Drawing.Point(0, 0)
        Me.SctlVSRedirect1.Name = "SctlVSRedirect1"
        Me.SctlVSRedirect1.p_GridLabelBackColor = System.Drawing.Color.Empty
        Me.SctlVSRedirect1.p_GridLabelForeColor = System.Drawing.Color.Empty
        Me.SctlVSRedirect1.p_GridLabelText = ""
        Me.SctlVSRedirect1.Size = New System.Drawing.Size(737, 353)
        Me.SctlVSRedirect1.TabIndex = 0
        '
        'sctlSetTisk
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Name = "sctlSetTisk"
        Me.Size = New System.Drawing.Size(777, 568)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.cboParagon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDobropisTuzemsky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDobropisZahranicniSDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFakturaZalohovaTuzemska, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDobropisZahranicniBezDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFakturaTuzemska, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFakturaZalohovaZahranicni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFakturaZahranicniSDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFakturaZahranicniBezDPH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.chkUctoZaloha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUctoDobropis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUctoParagon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUctoFaktura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZalFakturaproUcto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFakturaproUcto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboParahonproUcto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDobropisproUcto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.chkShowSelectReportDialogStockLabelPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStitekGenerateBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTisk1ksStitku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSkladovyStitek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.chkDocumentSendByEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        CType(Me.chkUkladatKopie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtZalohaTisku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.chkFiskalFillHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.chkUseIxlezaVirtualPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkUsePrintServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtZalohaTisku As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChkUsePrintServer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboFakturaZahranicniBezDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboFakturaZahranicniSDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboFakturaTuzemska As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUkladatKopie As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboZalFakturaproUcto As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDobropisproUcto As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboParahonproUcto As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboFakturaproUcto As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDobropisTuzemsky As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDobropisZahranicniSDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboDobropisZahranicniBezDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboParagon As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboFakturaZalohovaTuzemska As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboFakturaZalohovaZahranicni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDocumentSendByEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkUctoZaloha As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUctoDobropis As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUctoParagon As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUctoFaktura As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkFiskalFillHeader As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents SctlSetEmailing1 As Core.Setting.ActiveXControls.sctlSetEmailing
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkShowSelectReportDialogStockLabelPrint As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkStitekGenerateBarCode As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTisk1ksStitku As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cboSkladovyStitek As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkUseIxlezaVirtualPrinter As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SctlVSRedirect1 As Core.Setting.ActiveXControls.sctlVSRedirect
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtEmailFrom As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
End Namespace
