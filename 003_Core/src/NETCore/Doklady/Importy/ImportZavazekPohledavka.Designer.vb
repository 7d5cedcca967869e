Namespace NETCore.Doklady.Importy
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportZavazekPohledavka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.gbImportedData = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkVypocistDPHRozdilem = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkMinusyJakoDobropis = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel
        Me.cboUhrazenaCastka = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.cboCastkaCelkem = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.cboDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor5 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboCastkaBezDPH = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor6 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.cboDatumSplatnosti = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor7 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cboDUZP = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.cboDatumVystaveni = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboVariabilniSymbol = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.cboCisloDokladu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.CtlDataSource1 = New Core.ctlDataSource
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.cboICOPartnera = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label16 = New Infragistics.Win.Misc.UltraLabel
        Me.cboNazevPartnera = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblImportInfo = New Infragistics.Win.Misc.UltraLabel
        Me.UltraProgressBar1 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStart = New Infragistics.Win.Misc.UltraButton
        Me.pnButtons = New System.Windows.Forms.Panel
        Me.btnStop = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.Panel1.SuspendLayout()
        CType(Me.gbImportedData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImportedData.SuspendLayout()
        CType(Me.cboUhrazenaCastka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCastkaCelkem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCastkaBezDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDatumSplatnosti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDUZP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDatumVystaveni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVariabilniSymbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCisloDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboICOPartnera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNazevPartnera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.pnButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbImportedData)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.UltraGroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel1.Size = New System.Drawing.Size(658, 533)
        Me.Panel1.TabIndex = 251
        '
        'gbImportedData
        '
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BorderColor = System.Drawing.Color.Gray
        Me.gbImportedData.Appearance = Appearance61
        Appearance62.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance62.BorderColor = System.Drawing.Color.LightSlateGray
        Me.gbImportedData.ContentAreaAppearance = Appearance62
        Me.gbImportedData.ContentPadding.Bottom = 5
        Me.gbImportedData.ContentPadding.Left = 5
        Me.gbImportedData.ContentPadding.Right = 5
        Me.gbImportedData.ContentPadding.Top = 5
        Me.gbImportedData.Controls.Add(Me.chkVypocistDPHRozdilem)
        Me.gbImportedData.Controls.Add(Me.chkMinusyJakoDobropis)
        Me.gbImportedData.Controls.Add(Me.UltraLabel24)
        Me.gbImportedData.Controls.Add(Me.cboUhrazenaCastka)
        Me.gbImportedData.Controls.Add(Me.UltraLabel23)
        Me.gbImportedData.Controls.Add(Me.cboCastkaCelkem)
        Me.gbImportedData.Controls.Add(Me.UltraLabel22)
        Me.gbImportedData.Controls.Add(Me.UltraLabel9)
        Me.gbImportedData.Controls.Add(Me.UltraLabel21)
        Me.gbImportedData.Controls.Add(Me.UltraLabel10)
        Me.gbImportedData.Controls.Add(Me.cboDPH)
        Me.gbImportedData.Controls.Add(Me.UltraComboEditor5)
        Me.gbImportedData.Controls.Add(Me.cboCastkaBezDPH)
        Me.gbImportedData.Controls.Add(Me.UltraComboEditor6)
        Me.gbImportedData.Controls.Add(Me.UltraLabel20)
        Me.gbImportedData.Controls.Add(Me.UltraLabel11)
        Me.gbImportedData.Controls.Add(Me.cboDatumSplatnosti)
        Me.gbImportedData.Controls.Add(Me.UltraComboEditor7)
        Me.gbImportedData.Controls.Add(Me.UltraLabel19)
        Me.gbImportedData.Controls.Add(Me.UltraLabel3)
        Me.gbImportedData.Controls.Add(Me.cboDUZP)
        Me.gbImportedData.Controls.Add(Me.UltraComboEditor1)
        Me.gbImportedData.Controls.Add(Me.UltraLabel18)
        Me.gbImportedData.Controls.Add(Me.UltraLabel4)
        Me.gbImportedData.Controls.Add(Me.UltraLabel17)
        Me.gbImportedData.Controls.Add(Me.UltraLabel5)
        Me.gbImportedData.Controls.Add(Me.cboDatumVystaveni)
        Me.gbImportedData.Controls.Add(Me.UltraComboEditor2)
        Me.gbImportedData.Controls.Add(Me.cboVariabilniSymbol)
        Me.gbImportedData.Controls.Add(Me.UltraComboEditor3)
        Me.gbImportedData.Controls.Add(Me.UltraLabel16)
        Me.gbImportedData.Controls.Add(Me.cboCisloDokladu)
        Me.gbImportedData.Controls.Add(Me.UltraLabel2)
        Me.gbImportedData.Controls.Add(Me.UltraLabel8)
        Me.gbImportedData.Controls.Add(Me.UltraLabel14)
        Me.gbImportedData.Controls.Add(Me.CtlDataSource1)
        Me.gbImportedData.Controls.Add(Me.UltraLabel13)
        Me.gbImportedData.Controls.Add(Me.UltraLabel1)
        Me.gbImportedData.Controls.Add(Me.cboICOPartnera)
        Me.gbImportedData.Controls.Add(Me.Label16)
        Me.gbImportedData.Controls.Add(Me.cboNazevPartnera)
        Me.gbImportedData.Controls.Add(Me.UltraLabel6)
        Me.gbImportedData.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.Gray
        Me.gbImportedData.HeaderAppearance = Appearance7
        Me.gbImportedData.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gbImportedData.Location = New System.Drawing.Point(15, 15)
        Me.gbImportedData.Name = "gbImportedData"
        Me.gbImportedData.Size = New System.Drawing.Size(628, 405)
        Me.gbImportedData.TabIndex = 340
        Me.gbImportedData.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.gbImportedData.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'chkVypocistDPHRozdilem
        '
        Appearance94.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkVypocistDPHRozdilem.Appearance = Appearance94
        Me.chkVypocistDPHRozdilem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkVypocistDPHRozdilem.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkVypocistDPHRozdilem.Location = New System.Drawing.Point(247, 318)
        Me.chkVypocistDPHRozdilem.Name = "chkVypocistDPHRozdilem"
        Me.chkVypocistDPHRozdilem.Size = New System.Drawing.Size(355, 20)
        Me.chkVypocistDPHRozdilem.TabIndex = 387
        Me.chkVypocistDPHRozdilem.Text = "Zavést částku DPH jako rozdíl celkové částky a částky bez DPH"
        '
        'chkMinusyJakoDobropis
        '
        Appearance108.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkMinusyJakoDobropis.Appearance = Appearance108
        Me.chkMinusyJakoDobropis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkMinusyJakoDobropis.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.chkMinusyJakoDobropis.Checked = True
        Me.chkMinusyJakoDobropis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMinusyJakoDobropis.Location = New System.Drawing.Point(249, 56)
        Me.chkMinusyJakoDobropis.Name = "chkMinusyJakoDobropis"
        Me.chkMinusyJakoDobropis.Size = New System.Drawing.Size(355, 20)
        Me.chkMinusyJakoDobropis.TabIndex = 386
        Me.chkMinusyJakoDobropis.Text = "Mínusové doklady zavést jako dobropisy "
        '
        'UltraLabel24
        '
        Appearance105.ForeColor = System.Drawing.Color.Black
        Appearance105.TextHAlignAsString = "Right"
        Appearance105.TextVAlignAsString = "Middle"
        Me.UltraLabel24.Appearance = Appearance105
        Me.UltraLabel24.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel24.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel24.Location = New System.Drawing.Point(10, 366)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel24.TabIndex = 385
        Me.UltraLabel24.Text = "Uhrazená částka :"
        '
        'cboUhrazenaCastka
        '
        Me.cboUhrazenaCastka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboUhrazenaCastka.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboUhrazenaCastka.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboUhrazenaCastka.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboUhrazenaCastka.Location = New System.Drawing.Point(247, 367)
        Me.cboUhrazenaCastka.Name = "cboUhrazenaCastka"
        Me.cboUhrazenaCastka.Size = New System.Drawing.Size(357, 19)
        Me.cboUhrazenaCastka.TabIndex = 384
        Me.cboUhrazenaCastka.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel23
        '
        Appearance117.ForeColor = System.Drawing.Color.Black
        Appearance117.TextHAlignAsString = "Right"
        Appearance117.TextVAlignAsString = "Middle"
        Me.UltraLabel23.Appearance = Appearance117
        Me.UltraLabel23.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel23.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel23.Location = New System.Drawing.Point(10, 341)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel23.TabIndex = 383
        Me.UltraLabel23.Text = "Částka celkem :"
        '
        'cboCastkaCelkem
        '
        Me.cboCastkaCelkem.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboCastkaCelkem.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboCastkaCelkem.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboCastkaCelkem.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCastkaCelkem.Location = New System.Drawing.Point(247, 342)
        Me.cboCastkaCelkem.Name = "cboCastkaCelkem"
        Me.cboCastkaCelkem.Size = New System.Drawing.Size(357, 19)
        Me.cboCastkaCelkem.TabIndex = 382
        Me.cboCastkaCelkem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel22
        '
        Appearance126.ForeColor = System.Drawing.Color.Black
        Appearance126.TextHAlignAsString = "Right"
        Appearance126.TextVAlignAsString = "Middle"
        Me.UltraLabel22.Appearance = Appearance126
        Me.UltraLabel22.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel22.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel22.Location = New System.Drawing.Point(10, 292)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel22.TabIndex = 381
        Me.UltraLabel22.Text = "DPH :"
        '
        'UltraLabel9
        '
        Appearance51.ForeColor = System.Drawing.Color.Black
        Appearance51.TextHAlignAsString = "Right"
        Appearance51.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance51
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel9.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel9.Location = New System.Drawing.Point(10, 292)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel9.TabIndex = 381
        Me.UltraLabel9.Text = "DPH :"
        '
        'UltraLabel21
        '
        Appearance116.ForeColor = System.Drawing.Color.Black
        Appearance116.TextHAlignAsString = "Right"
        Appearance116.TextVAlignAsString = "Middle"
        Me.UltraLabel21.Appearance = Appearance116
        Me.UltraLabel21.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel21.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel21.Location = New System.Drawing.Point(10, 272)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel21.TabIndex = 380
        Me.UltraLabel21.Tag = ""
        Me.UltraLabel21.Text = "Částka bez DPH :"
        '
        'UltraLabel10
        '
        Appearance120.ForeColor = System.Drawing.Color.Black
        Appearance120.TextHAlignAsString = "Right"
        Appearance120.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance120
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel10.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel10.Location = New System.Drawing.Point(10, 272)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel10.TabIndex = 380
        Me.UltraLabel10.Tag = ""
        Me.UltraLabel10.Text = "Částka bez DPH :"
        '
        'cboDPH
        '
        Me.cboDPH.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboDPH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboDPH.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboDPH.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDPH.Location = New System.Drawing.Point(247, 293)
        Me.cboDPH.Name = "cboDPH"
        Me.cboDPH.Size = New System.Drawing.Size(357, 19)
        Me.cboDPH.TabIndex = 379
        Me.cboDPH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraComboEditor5
        '
        Me.UltraComboEditor5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraComboEditor5.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.UltraComboEditor5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor5.Location = New System.Drawing.Point(247, 293)
        Me.UltraComboEditor5.Name = "UltraComboEditor5"
        Me.UltraComboEditor5.Size = New System.Drawing.Size(357, 19)
        Me.UltraComboEditor5.TabIndex = 379
        Me.UltraComboEditor5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cboCastkaBezDPH
        '
        Me.cboCastkaBezDPH.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboCastkaBezDPH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboCastkaBezDPH.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboCastkaBezDPH.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCastkaBezDPH.Location = New System.Drawing.Point(247, 272)
        Me.cboCastkaBezDPH.Name = "cboCastkaBezDPH"
        Me.cboCastkaBezDPH.Size = New System.Drawing.Size(357, 19)
        Me.cboCastkaBezDPH.TabIndex = 378
        Me.cboCastkaBezDPH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraComboEditor6
        '
        Me.UltraComboEditor6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraComboEditor6.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.UltraComboEditor6.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor6.Location = New System.Drawing.Point(247, 272)
        Me.UltraComboEditor6.Name = "UltraComboEditor6"
        Me.UltraComboEditor6.Size = New System.Drawing.Size(357, 19)
        Me.UltraComboEditor6.TabIndex = 378
        Me.UltraComboEditor6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel20
        '
        Appearance70.ForeColor = System.Drawing.Color.Black
        Appearance70.TextHAlignAsString = "Right"
        Appearance70.TextVAlignAsString = "Middle"
        Me.UltraLabel20.Appearance = Appearance70
        Me.UltraLabel20.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel20.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel20.Location = New System.Drawing.Point(10, 232)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel20.TabIndex = 377
        Me.UltraLabel20.Text = "Datum splatnosti :"
        '
        'UltraLabel11
        '
        Appearance33.ForeColor = System.Drawing.Color.Black
        Appearance33.TextHAlignAsString = "Right"
        Appearance33.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance33
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel11.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel11.Location = New System.Drawing.Point(10, 232)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel11.TabIndex = 377
        Me.UltraLabel11.Text = "Datum splatnosti :"
        '
        'cboDatumSplatnosti
        '
        Me.cboDatumSplatnosti.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboDatumSplatnosti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboDatumSplatnosti.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboDatumSplatnosti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDatumSplatnosti.Location = New System.Drawing.Point(247, 233)
        Me.cboDatumSplatnosti.Name = "cboDatumSplatnosti"
        Me.cboDatumSplatnosti.Size = New System.Drawing.Size(357, 19)
        Me.cboDatumSplatnosti.TabIndex = 376
        Me.cboDatumSplatnosti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraComboEditor7
        '
        Me.UltraComboEditor7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraComboEditor7.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.UltraComboEditor7.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor7.Location = New System.Drawing.Point(247, 233)
        Me.UltraComboEditor7.Name = "UltraComboEditor7"
        Me.UltraComboEditor7.Size = New System.Drawing.Size(357, 19)
        Me.UltraComboEditor7.TabIndex = 376
        Me.UltraComboEditor7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel19
        '
        Appearance32.ForeColor = System.Drawing.Color.Black
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.UltraLabel19.Appearance = Appearance32
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel19.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel19.Location = New System.Drawing.Point(10, 209)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel19.TabIndex = 375
        Me.UltraLabel19.Text = "DUZP : "
        '
        'UltraLabel3
        '
        Appearance26.ForeColor = System.Drawing.Color.Black
        Appearance26.TextHAlignAsString = "Right"
        Appearance26.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance26
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel3.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel3.Location = New System.Drawing.Point(10, 209)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel3.TabIndex = 375
        Me.UltraLabel3.Text = "DUZP : "
        '
        'cboDUZP
        '
        Me.cboDUZP.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboDUZP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboDUZP.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboDUZP.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDUZP.Location = New System.Drawing.Point(247, 210)
        Me.cboDUZP.Name = "cboDUZP"
        Me.cboDUZP.Size = New System.Drawing.Size(357, 19)
        Me.cboDUZP.TabIndex = 374
        Me.cboDUZP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraComboEditor1
        '
        Me.UltraComboEditor1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraComboEditor1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor1.Location = New System.Drawing.Point(247, 210)
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(357, 19)
        Me.UltraComboEditor1.TabIndex = 374
        Me.UltraComboEditor1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel18
        '
        Appearance114.ForeColor = System.Drawing.Color.Black
        Appearance114.TextHAlignAsString = "Right"
        Appearance114.TextVAlignAsString = "Middle"
        Me.UltraLabel18.Appearance = Appearance114
        Me.UltraLabel18.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel18.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel18.Location = New System.Drawing.Point(10, 188)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel18.TabIndex = 373
        Me.UltraLabel18.Text = "Datum vystaveni :"
        '
        'UltraLabel4
        '
        Appearance111.ForeColor = System.Drawing.Color.Black
        Appearance111.TextHAlignAsString = "Right"
        Appearance111.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance111
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel4.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel4.Location = New System.Drawing.Point(10, 188)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel4.TabIndex = 373
        Me.UltraLabel4.Text = "Datum vystaveni :"
        '
        'UltraLabel17
        '
        Appearance110.ForeColor = System.Drawing.Color.Black
        Appearance110.TextHAlignAsString = "Right"
        Appearance110.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance110
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel17.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel17.Location = New System.Drawing.Point(10, 146)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel17.TabIndex = 372
        Me.UltraLabel17.Tag = ""
        Me.UltraLabel17.Text = "Variabilní symbol :"
        '
        'UltraLabel5
        '
        Appearance115.ForeColor = System.Drawing.Color.Black
        Appearance115.TextHAlignAsString = "Right"
        Appearance115.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance115
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel5.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel5.Location = New System.Drawing.Point(10, 146)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel5.TabIndex = 372
        Me.UltraLabel5.Tag = ""
        Me.UltraLabel5.Text = "Variabilní symbol :"
        '
        'cboDatumVystaveni
        '
        Me.cboDatumVystaveni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboDatumVystaveni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboDatumVystaveni.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboDatumVystaveni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDatumVystaveni.Location = New System.Drawing.Point(247, 189)
        Me.cboDatumVystaveni.Name = "cboDatumVystaveni"
        Me.cboDatumVystaveni.Size = New System.Drawing.Size(357, 19)
        Me.cboDatumVystaveni.TabIndex = 371
        Me.cboDatumVystaveni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraComboEditor2
        '
        Me.UltraComboEditor2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraComboEditor2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor2.Location = New System.Drawing.Point(247, 189)
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(357, 19)
        Me.UltraComboEditor2.TabIndex = 371
        Me.UltraComboEditor2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cboVariabilniSymbol
        '
        Me.cboVariabilniSymbol.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboVariabilniSymbol.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboVariabilniSymbol.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboVariabilniSymbol.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboVariabilniSymbol.Location = New System.Drawing.Point(247, 146)
        Me.cboVariabilniSymbol.Name = "cboVariabilniSymbol"
        Me.cboVariabilniSymbol.Size = New System.Drawing.Size(357, 19)
        Me.cboVariabilniSymbol.TabIndex = 370
        Me.cboVariabilniSymbol.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraComboEditor3
        '
        Me.UltraComboEditor3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraComboEditor3.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.UltraComboEditor3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor3.Location = New System.Drawing.Point(247, 146)
        Me.UltraComboEditor3.Name = "UltraComboEditor3"
        Me.UltraComboEditor3.Size = New System.Drawing.Size(357, 19)
        Me.UltraComboEditor3.TabIndex = 370
        Me.UltraComboEditor3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel16
        '
        Appearance113.ForeColor = System.Drawing.Color.Black
        Appearance113.TextHAlignAsString = "Right"
        Appearance113.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance113
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel16.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel16.Location = New System.Drawing.Point(10, 123)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel16.TabIndex = 369
        Me.UltraLabel16.Tag = ""
        Me.UltraLabel16.Text = "Číslo dokladu :"
        '
        'cboCisloDokladu
        '
        Me.cboCisloDokladu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboCisloDokladu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboCisloDokladu.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboCisloDokladu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCisloDokladu.Location = New System.Drawing.Point(247, 123)
        Me.cboCisloDokladu.Name = "cboCisloDokladu"
        Me.cboCisloDokladu.Size = New System.Drawing.Size(357, 19)
        Me.cboCisloDokladu.TabIndex = 368
        Me.cboCisloDokladu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance112.ForeColor = System.Drawing.Color.Black
        Appearance112.TextHAlignAsString = "Right"
        Appearance112.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance112
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel2.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel2.Location = New System.Drawing.Point(10, 123)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel2.TabIndex = 369
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "Číslo dokladu :"
        '
        'UltraLabel8
        '
        Appearance109.ForeColor = System.Drawing.Color.Black
        Appearance109.TextHAlignAsString = "Right"
        Appearance109.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance109
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel8.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel8.Location = New System.Drawing.Point(15, 29)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(226, 19)
        Me.UltraLabel8.TabIndex = 360
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "Databáze k importu :"
        '
        'UltraLabel14
        '
        Appearance103.ForeColor = System.Drawing.Color.Black
        Appearance103.TextHAlignAsString = "Right"
        Appearance103.TextVAlignAsString = "Middle"
        Me.UltraLabel14.Appearance = Appearance103
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel14.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel14.Location = New System.Drawing.Point(10, 102)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel14.TabIndex = 344
        Me.UltraLabel14.Tag = ""
        Me.UltraLabel14.Text = "IČO partnera :"
        '
        'CtlDataSource1
        '
        Me.CtlDataSource1.Location = New System.Drawing.Point(247, 29)
        Me.CtlDataSource1.Name = "CtlDataSource1"
        Me.CtlDataSource1.Size = New System.Drawing.Size(357, 21)
        Me.CtlDataSource1.TabIndex = 346
        '
        'UltraLabel13
        '
        Appearance104.ForeColor = System.Drawing.Color.Black
        Appearance104.TextHAlignAsString = "Right"
        Appearance104.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance104
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel13.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel13.Location = New System.Drawing.Point(10, 82)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel13.TabIndex = 343
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Název partnera :"
        '
        'UltraLabel1
        '
        Appearance79.ForeColor = System.Drawing.Color.Black
        Appearance79.TextHAlignAsString = "Right"
        Appearance79.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance79
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel1.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel1.Location = New System.Drawing.Point(10, 102)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(231, 19)
        Me.UltraLabel1.TabIndex = 344
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "IČO partnera :"
        '
        'cboICOPartnera
        '
        Me.cboICOPartnera.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboICOPartnera.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboICOPartnera.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboICOPartnera.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboICOPartnera.Location = New System.Drawing.Point(247, 102)
        Me.cboICOPartnera.Name = "cboICOPartnera"
        Me.cboICOPartnera.Size = New System.Drawing.Size(357, 19)
        Me.cboICOPartnera.TabIndex = 339
        Me.cboICOPartnera.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label16
        '
        Appearance88.ForeColor = System.Drawing.Color.Black
        Appearance88.TextHAlignAsString = "Right"
        Appearance88.TextVAlignAsString = "Middle"
        Me.Label16.Appearance = Appearance88
        Me.Label16.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(10, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(231, 19)
        Me.Label16.TabIndex = 343
        Me.Label16.Tag = ""
        Me.Label16.Text = "Název partnera :"
        '
        'cboNazevPartnera
        '
        Me.cboNazevPartnera.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboNazevPartnera.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboNazevPartnera.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cboNazevPartnera.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboNazevPartnera.Location = New System.Drawing.Point(247, 82)
        Me.cboNazevPartnera.Name = "cboNazevPartnera"
        Me.cboNazevPartnera.Size = New System.Drawing.Size(357, 19)
        Me.cboNazevPartnera.TabIndex = 338
        Me.cboNazevPartnera.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance42.ForeColor = System.Drawing.Color.Black
        Appearance42.TextHAlignAsString = "Left"
        Appearance42.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance42
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel6.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 5)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(612, 18)
        Me.UltraLabel6.TabIndex = 336
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(15, 420)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(628, 10)
        Me.Panel2.TabIndex = 342
        '
        'UltraGroupBox1
        '
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox1.Appearance = Appearance80
        Appearance74.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance74.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance74
        Me.UltraGroupBox1.ContentPadding.Bottom = 5
        Me.UltraGroupBox1.ContentPadding.Left = 5
        Me.UltraGroupBox1.ContentPadding.Right = 5
        Me.UltraGroupBox1.ContentPadding.Top = 5
        Me.UltraGroupBox1.Controls.Add(Me.lblImportInfo)
        Me.UltraGroupBox1.Controls.Add(Me.UltraProgressBar1)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel15)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance63.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance63.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox1.HeaderAppearance = Appearance63
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGroupBox1.Location = New System.Drawing.Point(15, 430)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(628, 88)
        Me.UltraGroupBox1.TabIndex = 341
        Me.UltraGroupBox1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblImportInfo
        '
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Tahoma"
        Appearance37.FontData.SizeInPoints = 10.0!
        Appearance37.ForeColor = System.Drawing.Color.MidnightBlue
        Appearance37.TextHAlignAsString = "Left"
        Appearance37.TextVAlignAsString = "Middle"
        Me.lblImportInfo.Appearance = Appearance37
        Me.lblImportInfo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblImportInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblImportInfo.ForeColor = System.Drawing.Color.Gray
        Me.lblImportInfo.Location = New System.Drawing.Point(22, 23)
        Me.lblImportInfo.Name = "lblImportInfo"
        Me.lblImportInfo.Size = New System.Drawing.Size(506, 19)
        Me.lblImportInfo.TabIndex = 344
        Me.lblImportInfo.Tag = ""
        Me.lblImportInfo.Text = "Import dokladu :"
        Me.lblImportInfo.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraProgressBar1
        '
        Me.UltraProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.BackColor = System.Drawing.Color.Transparent
        Appearance66.BorderColor = System.Drawing.Color.Gray
        Me.UltraProgressBar1.Appearance = Appearance66
        Me.UltraProgressBar1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance6.BackColor = System.Drawing.Color.MidnightBlue
        Appearance6.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraProgressBar1.FillAppearance = Appearance6
        Me.UltraProgressBar1.Location = New System.Drawing.Point(22, 48)
        Me.UltraProgressBar1.Name = "UltraProgressBar1"
        Me.UltraProgressBar1.Size = New System.Drawing.Size(582, 21)
        Me.UltraProgressBar1.TabIndex = 337
        Me.UltraProgressBar1.Text = "[Formatted]"
        Me.UltraProgressBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraProgressBar1.Value = 70
        '
        'UltraLabel15
        '
        Appearance85.ForeColor = System.Drawing.Color.Black
        Appearance85.TextHAlignAsString = "Left"
        Appearance85.TextVAlignAsString = "Middle"
        Me.UltraLabel15.Appearance = Appearance85
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel15.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel15.Location = New System.Drawing.Point(8, 5)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(612, 18)
        Me.UltraLabel15.TabIndex = 336
        '
        'BtnStart
        '
        Me.BtnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStart.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnStart.Location = New System.Drawing.Point(430, 12)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(67, 23)
        Me.BtnStart.TabIndex = 345
        Me.BtnStart.Tag = ""
        Me.BtnStart.Text = "Spustit"
        '
        'pnButtons
        '
        Me.pnButtons.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnButtons.Controls.Add(Me.btnStop)
        Me.pnButtons.Controls.Add(Me.BtnStart)
        Me.pnButtons.Controls.Add(Me.btnCancel)
        Me.pnButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnButtons.Location = New System.Drawing.Point(0, 593)
        Me.pnButtons.Name = "pnButtons"
        Me.pnButtons.Size = New System.Drawing.Size(658, 46)
        Me.pnButtons.TabIndex = 250
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnStop.Location = New System.Drawing.Point(503, 12)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(67, 23)
        Me.btnStop.TabIndex = 346
        Me.btnStop.Tag = ""
        Me.btnStop.Text = "Zastavit"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(576, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Tag = ""
        Me.btnCancel.Text = "Zavřít"
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Import závazků a pohledávek z jiného IS"
        Me.AxCaption1.Description = "Provedení importu závazků a pohledávek"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Global.Core.My.Resources.Resources.Tool_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(658, 60)
        Me.AxCaption1.TabIndex = 252
        '
        'ImportZavazekPohledavka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(658, 639)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.pnButtons)
        Me.MaximizeBox = False
        Me.Name = "ImportZavazekPohledavka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Import závazků a pohledávek z jiného IS"
        Me.Panel1.ResumeLayout(False)
        CType(Me.gbImportedData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImportedData.ResumeLayout(False)
        Me.gbImportedData.PerformLayout()
        CType(Me.cboUhrazenaCastka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCastkaCelkem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCastkaBezDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDatumSplatnosti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDUZP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDatumVystaveni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVariabilniSymbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCisloDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboICOPartnera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNazevPartnera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.pnButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gbImportedData As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraProgressBar1 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents lblImportInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CtlDataSource1 As Core.ctlDataSource
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraComboEditor2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraComboEditor3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboUhrazenaCastka As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboCastkaCelkem As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraComboEditor5 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboCastkaBezDPH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraComboEditor6 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDatumSplatnosti As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraComboEditor7 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDUZP As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDatumVystaveni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboVariabilniSymbol As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboCisloDokladu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboICOPartnera As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboNazevPartnera As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkMinusyJakoDobropis As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVypocistDPHRozdilem As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
End Namespace
