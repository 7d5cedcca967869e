' Defines a search-bar user control whose fields hold date-range and amount-range editors with
' their check boxes, grid-option controls and toolbar dock areas. The constructor builds the
' designer controls first, then fills the accounting-year, month, quarter and row-limit combos and
' selects their starting values. It calls SetTlacitka and raises the Loaded flag only after the
' combos hold their values. Hosts receive results through the Find and SwitchDate events, and
' Dispose releases the designer component container.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

Partial Public Class AXFindBar
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Stays False while the constructor fills and preselects the combos and becomes True only as
    ''' its last step, so code that reads it can tell setup changes from later ones.
    ''' </summary>
    Private Loaded As Boolean = False
    Private components As System.ComponentModel.IContainer
    Friend WithEvents dt_ToDokl As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dt_FromDokl As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents nm_CastkaOd As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_CastkaDo As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ChkDatum As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkCastka As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AXFindBar_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AXFindBar_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AXFindBar_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AXFindBar_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents pn_GridOptions As System.Windows.Forms.Panel
    Friend WithEvents ChkAutoFit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkGroupBy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents CboVzhled As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LstSloupce As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UltraToolbarsDockArea3 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea4 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ChkFiltering As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkLocking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pn_Find_Date As System.Windows.Forms.Panel
    Friend WithEvents pn_Find_Text As System.Windows.Forms.Panel
    Friend WithEvents pn_FindValue As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both events use delegate types declared elsewhere; a host form subscribes to them to react
    ''' to the bar.
    ''' </summary>
    Public Event Find As FindEventHandler
    Public Event SwitchDate As SwitchDateEventHandler
    Private IsLoaded As Boolean = False
    Private iGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Private iGUID As String = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
    Private HidenColumns As String = ""
    ''' <summary>
    ''' Created with the key "DEFAULT" during field initialization, so it exists before the
    ''' constructor body runs.
    ''' </summary>
    Private DefaultLayout As Infragistics.Win.UltraWinGrid.UltraGridLayout = New Infragistics.Win.UltraWinGrid.UltraGridLayout("DEFAULT")
    Private iVzhled As Integer = -1
    Private FirstLoad As Boolean = True
    Private Stopped As Boolean = False
    ''' <summary>
    ''' Declared WithEvents and starting as Nothing, so handlers bound to it receive nothing until a
    ''' dock manager is assigned.
    ''' </summary>
    Private WithEvents iDockControl As Infragistics.Win.UltraWinDock.UltraDockManager = Nothing
    Private iDMInitialized As Boolean = False


    Public Sub New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            Dim ii As Integer

            'rok v účetních dokladech
            For ii = 1990 To 2030
                CboUCTRok.Items.Add(ii, CStr(ii))
            Next
            ' A second pass finds the current year; in 2024 this stops at index 34. A year outside
            ' 1990–2030 matches nothing and the selection is left unchanged.
            For ii = 0 To CboUCTRok.Items.Count - 1
                If CboUCTRok.Items(ii).DataValue = Now.Year Then
                    CboUCTRok.SelectedIndex = ii
                    Exit For
                End If
            Next
            'měsíc v účetních dokladech

            Periody.UI.SeznamMesicu(CboUCTMesic, Now.Month, False)
            Periody.UI.SeznamCtvrtleti(Cbo_Ctvrtleti, 1, False)


            ' Each item pairs a numeric row limit as data value with localized display text, in
            ' ascending order until the final -1 entry.
            CboTopSelect.Items.Add(10, Translator.LocalizedStringByKey("<LS:1313#>"))
            CboTopSelect.Items.Add(100, Translator.LocalizedStringByKey("<LS:1314#>"))
            CboTopSelect.Items.Add(1000, Translator.LocalizedStringByKey("<LS:1315#>"))
            CboTopSelect.Items.Add(5000, Translator.LocalizedStringByKey("<LS:1316#>"))
            CboTopSelect.Items.Add(10000, Translator.LocalizedStringByKey("<LS:1317#>"))
            CboTopSelect.Items.Add(30000, Translator.LocalizedStringByKey("<LS:1318#>"))
            CboTopSelect.Items.Add(50000, Translator.LocalizedStringByKey("<LS:1319#>"))
            CboTopSelect.Items.Add(100000, Translator.LocalizedStringByKey("<LS:1320#>"))
            CboTopSelect.Items.Add(200000, Translator.LocalizedStringByKey("<LS:1321#>"))
            CboTopSelect.Items.Add(500000, Translator.LocalizedStringByKey("<LS:1322#>"))
            CboTopSelect.Items.Add(-1, Translator.LocalizedStringByKey("<LS:1323#>"))
            ' Index 3 is the fourth item added, with data value 5000.
            CboTopSelect.SelectedIndex = 3
            SetTlacitka()
            Try

            Catch
                MsgBox(Err.Description)
            End Try
            ' Set last, after every combo has its starting selection.
            Loaded = True
    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose (disposing True), while
        ' the base call runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


End Class
