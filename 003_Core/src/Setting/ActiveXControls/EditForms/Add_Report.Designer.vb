Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Report
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboLastPage As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboOtherPages As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkMultiPrinterDoc As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Add_Report_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents chkUsePrintServer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents chkPrintServerUseDefaultPrinter As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtQuery5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtQuery4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtQuery3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtQuery2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtQuery1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnTestNahled As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Kopie As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CboTiskarna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboKvalita As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboZdrojPapiru As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnReport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnReportClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChkZakazat As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CboSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TxtQry As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboKnihovna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtQryTest As Infragistics.Win.UltraWinEditors.UltraTextEditor

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Report))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkPrintServerUseDefaultPrinter = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUsePrintServer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.CboKvalita = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnReport = New Infragistics.Win.Misc.UltraButton
        Me.CboZdrojPapiru = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnExport = New Infragistics.Win.Misc.UltraButton
        Me.LblState = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnReportClear = New Infragistics.Win.Misc.UltraButton
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.CboTiskarna = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nm_Kopie = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.CboSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.ChkZakazat = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.CboKnihovna = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkMultiPrinterDoc = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel
        Me.cboLastPage = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboOtherPages = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TxtQry = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TxtQryTest = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1_Fill_Panel = New System.Windows.Forms.Panel
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnTestNahled = New Infragistics.Win.Misc.UltraButton
        Me.txtQuery5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtQuery4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtQuery3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtQuery2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtQuery1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Add_Report_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.chkPrintServerUseDefaultPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUsePrintServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboKvalita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboZdrojPapiru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkZakazat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboKnihovna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.chkMultiPrinterDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLastPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOtherPages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.TxtQry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.TxtQryTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.txtQuery5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuery4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuery3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuery2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuery1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Add_Report_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkPrintServerUseDefaultPrinter)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUsePrintServer)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.CboKvalita)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnReport)
        Me.UltraTabPageControl1.Controls.Add(Me.CboZdrojPapiru)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtNazev)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnExport)
        Me.UltraTabPageControl1.Controls.Add(Me.LblState)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnReportClear)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.CboTiskarna)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Kopie)
        Me.UltraTabPageControl1.Controls.Add(Me.CboSkupina)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkZakazat)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.CboKnihovna)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(491, 250)
        '
        'chkPrintServerUseDefaultPrinter
        '
        Me.chkPrintServerUseDefaultPrinter.Location = New System.Drawing.Point(132, 222)
        Me.chkPrintServerUseDefaultPrinter.Name = "chkPrintServerUseDefaultPrinter"
        Me.chkPrintServerUseDefaultPrinter.Size = New System.Drawing.Size(356, 18)
        Me.chkPrintServerUseDefaultPrinter.TabIndex = 359
        Me.chkPrintServerUseDefaultPrinter.Tag = ""
        Me.chkPrintServerUseDefaultPrinter.Text = "Při tisku přes ObroLin PrintServer použit výchozí tiskárnu tiskopisu"
        '
        'chkUsePrintServer
        '
        Me.chkUsePrintServer.Location = New System.Drawing.Point(132, 198)
        Me.chkUsePrintServer.Name = "chkUsePrintServer"
        Me.chkUsePrintServer.Size = New System.Drawing.Size(324, 18)
        Me.chkUsePrintServer.TabIndex = 358
        Me.chkUsePrintServer.Tag = "<LS:1866#>"
        Me.chkUsePrintServer.Text = "Tento dokument tisknout přes ObroLin PrintServer "
        '
        'Label1
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance1
        Me.Label1.Location = New System.Drawing.Point(6, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 18)
        Me.Label1.TabIndex = 335
        Me.Label1.Tag = "<LS:1857#>"
        Me.Label1.Text = "Tiskárna (výchozí) :"
        '
        'CboKvalita
        '
        Me.CboKvalita.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboKvalita.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboKvalita.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboKvalita.Location = New System.Drawing.Point(132, 104)
        Me.CboKvalita.Name = "CboKvalita"
        Me.CboKvalita.Size = New System.Drawing.Size(324, 19)
        Me.CboKvalita.TabIndex = 347
        '
        'Label6
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance2
        Me.Label6.Location = New System.Drawing.Point(6, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 18)
        Me.Label6.TabIndex = 345
        Me.Label6.Tag = "<LS:1858#>"
        Me.Label6.Text = "Kvalita tisku (výchozí) :"
        '
        'BtnReport
        '
        Me.BtnReport.Location = New System.Drawing.Point(266, 148)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(64, 22)
        Me.BtnReport.TabIndex = 351
        Me.BtnReport.Tag = "<LS:1862#>"
        Me.BtnReport.Text = "Připojit"
        '
        'CboZdrojPapiru
        '
        Me.CboZdrojPapiru.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboZdrojPapiru.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboZdrojPapiru.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboZdrojPapiru.Location = New System.Drawing.Point(132, 126)
        Me.CboZdrojPapiru.Name = "CboZdrojPapiru"
        Me.CboZdrojPapiru.Size = New System.Drawing.Size(324, 19)
        Me.CboZdrojPapiru.TabIndex = 348
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(132, 60)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(324, 19)
        Me.TxtNazev.TabIndex = 344
        '
        'Label5
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance3
        Me.Label5.Location = New System.Drawing.Point(6, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 18)
        Me.Label5.TabIndex = 346
        Me.Label5.Tag = "<LS:1859#>"
        Me.Label5.Text = "Zdroj papíru (výchozí) :"
        '
        'BtnExport
        '
        Me.BtnExport.Location = New System.Drawing.Point(332, 148)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(60, 22)
        Me.BtnExport.TabIndex = 356
        Me.BtnExport.Tag = "<LS:1863#>"
        Me.BtnExport.Text = "Export"
        '
        'LblState
        '
        Appearance4.TextHAlignAsString = "Center"
        Me.LblState.Appearance = Appearance4
        Me.LblState.Location = New System.Drawing.Point(134, 148)
        Me.LblState.Name = "LblState"
        Me.LblState.Size = New System.Drawing.Size(132, 22)
        Me.LblState.TabIndex = 349
        Me.LblState.Text = "NE"
        '
        'Label4
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance5
        Me.Label4.Location = New System.Drawing.Point(6, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 18)
        Me.Label4.TabIndex = 343
        Me.Label4.Tag = "<LS:1856#>"
        Me.Label4.Text = "Název tiskopisu :"
        '
        'BtnReportClear
        '
        Me.BtnReportClear.Location = New System.Drawing.Point(394, 148)
        Me.BtnReportClear.Name = "BtnReportClear"
        Me.BtnReportClear.Size = New System.Drawing.Size(62, 22)
        Me.BtnReportClear.TabIndex = 352
        Me.BtnReportClear.Tag = "<LS:1864#>"
        Me.BtnReportClear.Text = "Zrušit"
        '
        'Label2
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance6
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 18)
        Me.Label2.TabIndex = 336
        Me.Label2.Tag = "<LS:1855#>"
        Me.Label2.Text = "Skupina (kde nabízet) :"
        '
        'CboTiskarna
        '
        Me.CboTiskarna.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTiskarna.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboTiskarna.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboTiskarna.Location = New System.Drawing.Point(132, 82)
        Me.CboTiskarna.Name = "CboTiskarna"
        Me.CboTiskarna.Size = New System.Drawing.Size(210, 19)
        Me.CboTiskarna.TabIndex = 338
        '
        'nm_Kopie
        '
        Me.nm_Kopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nm_Kopie.FormatString = "#0"
        Me.nm_Kopie.Location = New System.Drawing.Point(392, 82)
        Me.nm_Kopie.MaskInput = "nnnn"
        Me.nm_Kopie.MaxValue = 10000
        Me.nm_Kopie.MinValue = 1
        Me.nm_Kopie.Name = "nm_Kopie"
        Me.nm_Kopie.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Kopie.Size = New System.Drawing.Size(64, 19)
        Me.nm_Kopie.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Kopie.TabIndex = 340
        Me.nm_Kopie.Value = CDec(1)
        '
        'CboSkupina
        '
        Me.CboSkupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboSkupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboSkupina.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboSkupina.Location = New System.Drawing.Point(132, 38)
        Me.CboSkupina.Name = "CboSkupina"
        Me.CboSkupina.Size = New System.Drawing.Size(324, 19)
        Me.CboSkupina.TabIndex = 339
        '
        'Label8
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance7
        Me.Label8.Location = New System.Drawing.Point(6, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 22)
        Me.Label8.TabIndex = 350
        Me.Label8.Tag = "<LS:1861#>"
        Me.Label8.Text = "Report :"
        '
        'ChkZakazat
        '
        Me.ChkZakazat.Location = New System.Drawing.Point(132, 174)
        Me.ChkZakazat.Name = "ChkZakazat"
        Me.ChkZakazat.Size = New System.Drawing.Size(324, 18)
        Me.ChkZakazat.TabIndex = 353
        Me.ChkZakazat.Tag = "<LS:1865#>"
        Me.ChkZakazat.Text = "Zakázat tisk tohoto dokumentu"
        '
        'Label3
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance8
        Me.Label3.Location = New System.Drawing.Point(346, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 19)
        Me.Label3.TabIndex = 337
        Me.Label3.Tag = "<LS:1860#>"
        Me.Label3.Text = "Kopie :"
        '
        'Label10
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance9
        Me.Label10.Location = New System.Drawing.Point(6, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 20)
        Me.Label10.TabIndex = 356
        Me.Label10.Tag = "<LS:1854#>"
        Me.Label10.Text = "Knihovna :"
        '
        'CboKnihovna
        '
        Me.CboKnihovna.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboKnihovna.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboKnihovna.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboKnihovna.Location = New System.Drawing.Point(132, 16)
        Me.CboKnihovna.Name = "CboKnihovna"
        Me.CboKnihovna.Size = New System.Drawing.Size(324, 19)
        Me.CboKnihovna.TabIndex = 357
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.chkMultiPrinterDoc)
        Me.UltraTabPageControl5.Controls.Add(Me.Label13)
        Me.UltraTabPageControl5.Controls.Add(Me.Label12)
        Me.UltraTabPageControl5.Controls.Add(Me.Label11)
        Me.UltraTabPageControl5.Controls.Add(Me.Label14)
        Me.UltraTabPageControl5.Controls.Add(Me.cboLastPage)
        Me.UltraTabPageControl5.Controls.Add(Me.cboOtherPages)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(491, 250)
        '
        'chkMultiPrinterDoc
        '
        Me.chkMultiPrinterDoc.Location = New System.Drawing.Point(21, 57)
        Me.chkMultiPrinterDoc.Name = "chkMultiPrinterDoc"
        Me.chkMultiPrinterDoc.Size = New System.Drawing.Size(438, 17)
        Me.chkMultiPrinterDoc.TabIndex = 368
        Me.chkMultiPrinterDoc.Tag = "<LS:1870#>"
        Me.chkMultiPrinterDoc.Text = "Tento dokument bude rozdělen pro tisk na více tiskárnách."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(82, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(172, 14)
        Me.Label13.TabIndex = 367
        Me.Label13.Tag = "<LS:1872#>"
        Me.Label13.Text = "Tiskárna pro tisk poslední strany :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(238, 14)
        Me.Label12.TabIndex = 366
        Me.Label12.Tag = "<LS:1871#>"
        Me.Label12.Text = "Tiskárna pro tisk první až předposlední strany :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 0)
        Me.Label11.TabIndex = 365
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(17, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(460, 35)
        Me.Label14.TabIndex = 364
        Me.Label14.Tag = "<LS:1869#>"
        Me.Label14.Text = "Toto nastavení definujte v případě, že tisk tohoto dokumentu bude rozdělen na více" & _
            " tiskáren ( např. pro tisk poukázek s alonží)."
        '
        'cboLastPage
        '
        Me.cboLastPage.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboLastPage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cboLastPage.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboLastPage.Location = New System.Drawing.Point(262, 114)
        Me.cboLastPage.Name = "cboLastPage"
        Me.cboLastPage.Size = New System.Drawing.Size(205, 19)
        Me.cboLastPage.TabIndex = 363
        '
        'cboOtherPages
        '
        Me.cboOtherPages.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboOtherPages.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cboOtherPages.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboOtherPages.Location = New System.Drawing.Point(262, 93)
        Me.cboOtherPages.Name = "cboOtherPages"
        Me.cboOtherPages.Size = New System.Drawing.Size(205, 19)
        Me.cboOtherPages.TabIndex = 362
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.TxtQry)
        Me.UltraTabPageControl2.Controls.Add(Me.Label7)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(491, 250)
        '
        'TxtQry
        '
        Me.TxtQry.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.TxtQry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtQry.Location = New System.Drawing.Point(0, 0)
        Me.TxtQry.Multiline = True
        Me.TxtQry.Name = "TxtQry"
        Me.TxtQry.Size = New System.Drawing.Size(491, 226)
        Me.TxtQry.TabIndex = 356
        '
        'Label7
        '
        Appearance10.TextHAlignAsString = "Left"
        Me.Label7.Appearance = Appearance10
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label7.Location = New System.Drawing.Point(0, 226)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(491, 24)
        Me.Label7.TabIndex = 360
        Me.Label7.Tag = "<LS:1873#>"
        Me.Label7.Text = "Formule XQRY bude za běhu programu nahrazena hodnotou parametru"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.TxtQryTest)
        Me.UltraTabPageControl4.Controls.Add(Me.Label9)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(491, 250)
        '
        'TxtQryTest
        '
        Me.TxtQryTest.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.TxtQryTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtQryTest.Location = New System.Drawing.Point(0, 0)
        Me.TxtQryTest.Multiline = True
        Me.TxtQryTest.Name = "TxtQryTest"
        Me.TxtQryTest.Size = New System.Drawing.Size(491, 226)
        Me.TxtQryTest.TabIndex = 361
        '
        'Label9
        '
        Appearance11.TextHAlignAsString = "Left"
        Me.Label9.Appearance = Appearance11
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label9.Location = New System.Drawing.Point(0, 226)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(491, 24)
        Me.Label9.TabIndex = 362
        Me.Label9.Tag = "<LS:1873#>"
        Me.Label9.Text = "Formule XQRY bude za běhu programu nahrazena hodnotou parametru"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Grd)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(491, 250)
        '
        'Grd
        '
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(491, 225)
        Me.Grd.TabIndex = 203
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 225)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 25)
        Me.Panel1.TabIndex = 204
        '
        'Panel1_Fill_Panel
        '
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(491, 0)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance12.Image = My.Resources.Resources._New
        ButtonTool4.SharedPropsInternal.AppearancesLarge.Appearance = Appearance12
        Appearance13.Image = My.Resources.Resources._New
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool4.SharedPropsInternal.Caption = "Nový"
        ButtonTool4.SharedPropsInternal.Tag = "<LS:1874#>"
        Appearance14.Image = My.Resources.Resources.Edit
        ButtonTool5.SharedPropsInternal.AppearancesLarge.Appearance = Appearance14
        Appearance15.Image = My.Resources.Resources.Edit
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance15
        ButtonTool5.SharedPropsInternal.Caption = "Upravit"
        ButtonTool5.SharedPropsInternal.Tag = "<LS:1875#>"
        Appearance16.Image = My.Resources.Resources.Delete
        ButtonTool6.SharedPropsInternal.AppearancesLarge.Appearance = Appearance16
        Appearance17.Image = My.Resources.Resources.Delete
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool6.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool6.SharedPropsInternal.Tag = "<LS:1876#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6})
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(491, 0)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(491, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, -3)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(491, 28)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.btnTestNahled)
        Me.UltraTabPageControl6.Controls.Add(Me.txtQuery5)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl6.Controls.Add(Me.txtQuery4)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl6.Controls.Add(Me.txtQuery3)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl6.Controls.Add(Me.txtQuery2)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl6.Controls.Add(Me.txtQuery1)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(491, 250)
        '
        'btnTestNahled
        '
        Me.btnTestNahled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTestNahled.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaButton
        Me.btnTestNahled.Location = New System.Drawing.Point(335, 141)
        Me.btnTestNahled.Name = "btnTestNahled"
        Me.btnTestNahled.Size = New System.Drawing.Size(72, 25)
        Me.btnTestNahled.TabIndex = 343
        Me.btnTestNahled.Tag = ""
        Me.btnTestNahled.Text = "Náhled"
        '
        'txtQuery5
        '
        Me.txtQuery5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtQuery5.Location = New System.Drawing.Point(83, 116)
        Me.txtQuery5.Name = "txtQuery5"
        Me.txtQuery5.Size = New System.Drawing.Size(324, 19)
        Me.txtQuery5.TabIndex = 354
        '
        'UltraLabel6
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.UltraLabel6.Appearance = Appearance18
        Me.UltraLabel6.Location = New System.Drawing.Point(20, 118)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(61, 18)
        Me.UltraLabel6.TabIndex = 353
        Me.UltraLabel6.Tag = ""
        Me.UltraLabel6.Text = "XQRY 5 :"
        '
        'txtQuery4
        '
        Me.txtQuery4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtQuery4.Location = New System.Drawing.Point(83, 90)
        Me.txtQuery4.Name = "txtQuery4"
        Me.txtQuery4.Size = New System.Drawing.Size(324, 19)
        Me.txtQuery4.TabIndex = 352
        '
        'UltraLabel5
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance19
        Me.UltraLabel5.Location = New System.Drawing.Point(20, 92)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(61, 18)
        Me.UltraLabel5.TabIndex = 351
        Me.UltraLabel5.Tag = ""
        Me.UltraLabel5.Text = "XQRY 4 :"
        '
        'txtQuery3
        '
        Me.txtQuery3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtQuery3.Location = New System.Drawing.Point(83, 65)
        Me.txtQuery3.Name = "txtQuery3"
        Me.txtQuery3.Size = New System.Drawing.Size(324, 19)
        Me.txtQuery3.TabIndex = 350
        '
        'UltraLabel4
        '
        Appearance20.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance20
        Me.UltraLabel4.Location = New System.Drawing.Point(20, 67)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(61, 18)
        Me.UltraLabel4.TabIndex = 349
        Me.UltraLabel4.Tag = ""
        Me.UltraLabel4.Text = "XQRY 3 :"
        '
        'txtQuery2
        '
        Me.txtQuery2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtQuery2.Location = New System.Drawing.Point(83, 40)
        Me.txtQuery2.Name = "txtQuery2"
        Me.txtQuery2.Size = New System.Drawing.Size(324, 19)
        Me.txtQuery2.TabIndex = 348
        '
        'UltraLabel3
        '
        Appearance21.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance21
        Me.UltraLabel3.Location = New System.Drawing.Point(20, 42)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(61, 18)
        Me.UltraLabel3.TabIndex = 347
        Me.UltraLabel3.Tag = ""
        Me.UltraLabel3.Text = "XQRY 2 :"
        '
        'txtQuery1
        '
        Me.txtQuery1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtQuery1.Location = New System.Drawing.Point(83, 15)
        Me.txtQuery1.Name = "txtQuery1"
        Me.txtQuery1.Size = New System.Drawing.Size(324, 19)
        Me.txtQuery1.TabIndex = 346
        '
        'UltraLabel1
        '
        Appearance22.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance22
        Me.UltraLabel1.Location = New System.Drawing.Point(20, 17)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(61, 18)
        Me.UltraLabel1.TabIndex = 345
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "XQRY 1 :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(440, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 342
        Me.BtnStorno.Tag = "<LS:1868#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(362, 9)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 25)
        Me.BtnOk.TabIndex = 341
        Me.BtnOk.Tag = "<LS:1867#>"
        Me.BtnOk.Text = "Uložit"
        '
        'UltraTabControl1
        '
        Appearance23.BorderColor = System.Drawing.Color.DarkGray
        Me.UltraTabControl1.ActiveTabAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.DarkGray
        Me.UltraTabControl1.ClientAreaAppearance = Appearance24
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(15, 15)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(493, 271)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.UltraTabControl1.TabIndex = 355
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:1849#>"
        UltraTab1.Text = "Nastavení"
        UltraTab2.Key = "trays"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Tag = "<LS:1850#>"
        UltraTab2.Text = "Alonže"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Tag = "<LS:1851#>"
        UltraTab3.Text = "Report QRY"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Tag = "<LS:1852#>"
        UltraTab4.Text = "Report QRY - test"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Tag = "<LS:1853#>"
        UltraTab5.Text = "Subreporty"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Test tiskopisu"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(491, 250)
        '
        'Add_Report_Fill_Panel
        '
        Me.Add_Report_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.Add_Report_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Add_Report_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Report_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Report_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_Report_Fill_Panel.Name = "Add_Report_Fill_Panel"
        Me.Add_Report_Fill_Panel.Padding = New System.Windows.Forms.Padding(15)
        Me.Add_Report_Fill_Panel.Size = New System.Drawing.Size(523, 301)
        Me.Add_Report_Fill_Panel.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 301)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(523, 44)
        Me.Panel2.TabIndex = 359
        '
        'UltraLabel2
        '
        Appearance25.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance25.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel2.Appearance = Appearance25
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(523, 1)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_Report
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(523, 345)
        Me.Controls.Add(Me.Add_Report_Fill_Panel)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tiskový dokument"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.chkPrintServerUseDefaultPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUsePrintServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboKvalita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboZdrojPapiru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkZakazat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboKnihovna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.chkMultiPrinterDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLastPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOtherPages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.TxtQry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.TxtQryTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.txtQuery5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuery4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuery3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuery2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuery1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Add_Report_Fill_Panel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
