' Shows and edits the TecDoc integration settings and the brand filter list. LoadSetting copies
' the SettingForTecDoc values into the text boxes and check boxes, then loads the brand filter
' table into the grid. SaveSetting copies the control values back into SettingForTecDoc. The grid
' is not written here, because its toolbar acts on the table straight away. Each checkbox change
' and each grid selection change calls SetTlacitka, which works out again which controls are
' enabled.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.NETCore.TecDoc

Namespace Setting.ActiveXControls
Public Class sctlSetTecDoc

    Public Event SettingChange()

    Dim iSettingChange As Boolean = False

    Public Sub New()
        MyBase.New()

        ' This call is required by the ActiveX Control Designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Returns True in every case, so the host never has this control block a save.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    ''' <summary>
    ''' The host calls this to fill the controls. Changes to the grid later on do not wait for
    ''' SaveSetting.
    ''' </summary>
    Public Sub LoadSetting()
        Nacist()
    End Sub

    ''' <summary>
    ''' Only the scalar settings are saved here. Brand deletions have already gone through
    ''' BrandsFilter.Delete when the toolbar was used.
    ''' </summary>
    Public Sub SaveSetting()
        Ulozit()
    End Sub


    ''' <summary>
    ''' Each call queries the whole TecDoc_BrandsFilter table, sorted by brand name, into a new
    ''' DataSet. Rebinding therefore replaces the rows instead of adding to them, and any grid
    ''' selection is lost.
    ''' </summary>
    Private Sub NacistSeznamVyrobcu()
        Dim da As SqlClient.SqlDataAdapter
        Dim SQL As String = "SELECT * FROM TecDoc_BrandsFilter ORDER BY BrandName ASC"
        Dim ds As New DataSet
        da = New SqlDataAdapter(SQL, Database.Connection)
        da.Fill(ds)
        grd.DataSource = ds.Tables(0)
        grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

    End Sub

    ''' <summary>
    ''' Setting the checkboxes can fire their CheckedChanged handlers, so SetTlacitka may run early
    ''' with some fields not yet loaded. The last call, after the grid reload, settles the final
    ''' state, including the Delete button for the new rows.
    ''' </summary>
    Private Sub Nacist()

        txtProvider.Text = SettingForTecDoc.Provider
        txtLang.Text = SettingForTecDoc.Lang
        txtCountry.Text = SettingForTecDoc.Country
        txtCountryGroup.Text = SettingForTecDoc.CountryGroup
        chkUseBrandsFilter.Checked = SettingForTecDoc.UseBrandsFilter
        chkUseTecdocInsideIS.Checked = SettingForTecDoc.UseTecDocInsideInformationSystem
        chkTecDocAddIP.Checked = SettingForTecDoc.ActiveTecDocAccessViaEshop
        txtEshopURL.Text = SettingForTecDoc.IxlezaEshopURL
        txtCustomURL.Text = SettingForTecDoc.IxlezaCustomURL
        NacistSeznamVyrobcu()
        SetTlacitka()
    End Sub

    Private Sub Ulozit()
        SettingForTecDoc.Provider = txtProvider.Text
        SettingForTecDoc.Lang = txtLang.Text
        SettingForTecDoc.Country = txtCountry.Text
        SettingForTecDoc.CountryGroup = txtCountryGroup.Text
        SettingForTecDoc.UseBrandsFilter = chkUseBrandsFilter.Checked
        SettingForTecDoc.UseTecDocInsideInformationSystem = chkUseTecdocInsideIS.Checked
        SettingForTecDoc.ActiveTecDocAccessViaEshop = chkTecDocAddIP.Checked
        SettingForTecDoc.IxlezaEshopURL = txtEshopURL.Text
        SettingForTecDoc.IxlezaCustomURL = txtCustomURL.Text
    End Sub

    Private Sub grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' The ID, BrandNo and brandName columns must exist in the query result. Extended row selection
    ''' lets several brands be picked for one Delete.
    ''' </summary>
    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Override.CellClickAction = CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.SelectTypeRow = SelectType.Extended
        e.Layout.Bands(0).ColHeaderLines = 2
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("BrandNo").Header.Caption = Translator.LocalizedStringByKey("<LS:1818#>")
        e.Layout.Bands(0).Columns("brandName").Header.Caption = Translator.LocalizedStringByKey("<LS:1819#>")

    End Sub


    Private Sub chkUseBrandsFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseBrandsFilter.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Unchecking chkUseTecdocInsideIS disables every listed control and exits early, so the later
    ''' branches cannot enable anything again. txtCustomURL is never touched here. Example:
    ''' inside-IS on, AddIP off, brands filter on, one row selected gives an enabled grid, toolbar
    ''' and Delete, with txtEshopURL disabled.
    ''' </summary>
    Private Sub SetTlacitka()
        If Not chkUseTecdocInsideIS.Checked Then
            btnVyrobciUpdate.Enabled = False
            txtCountry.Enabled = False
            txtCountryGroup.Enabled = False
            txtLang.Enabled = False
            txtProvider.Enabled = False
            grd.Enabled = False
            UltraToolbarsManager1.Enabled = False
            txtEshopURL.Enabled = False
            chkTecDocAddIP.Enabled = False
            Exit Sub
        End If

        btnVyrobciUpdate.Enabled = True
        txtCountry.Enabled = True
        txtCountryGroup.Enabled = True
        txtLang.Enabled = True
        txtProvider.Enabled = True
        chkTecDocAddIP.Enabled = True
        If chkTecDocAddIP.Checked Then
            txtEshopURL.Enabled = True
        Else
            txtEshopURL.Enabled = False
        End If

        If chkUseBrandsFilter.Checked = True Then
            grd.Enabled = True
            UltraToolbarsManager1.Enabled = True
        Else
            grd.Enabled = False
            UltraToolbarsManager1.Enabled = False
        End If

        ' Delete is enabled only while at least one row is selected. Clicking on the disabled grid
        ' can't change the selection.
        If grd.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Toolbars(0).Tools("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Toolbars(0).Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' The three tool keys must match the toolbar's tool keys. Any other key does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim button As String = e.Tool.Key
        Select Case button
            Case "Add"
                ' The picker is modal, so the grid is reloaded only after it closes, which makes
                ' any rows it added visible.
                Dim oFrm As SelectTecDocBrands
                oFrm = New SelectTecDocBrands
                oFrm.ShowDialog()
                oFrm.Dispose()
                NacistSeznamVyrobcu()
            Case "Delete"
                Delete()
            Case "Refresh"
                NacistSeznamVyrobcu()
        End Select
    End Sub

    ''' <summary>
    ''' Each selected row is deleted by its BrandNo value. The selection is read before the reload,
    ''' because rebinding replaces the rows.
    ''' </summary>
    Private Sub Delete()
        Dim index As Integer

        If MsgBox(Translator.LocalizedStringByKey("<LS:1820#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For index = 0 To grd.Selected.Rows.Count - 1
                BrandsFilter.Delete(CInt(grd.Selected.Rows(index).Cells("BrandNo").Value))
            Next
        End If
        ' The grid is reloaded even when the user answers No, which clears the selection.
        NacistSeznamVyrobcu()
    End Sub

    Private Sub btnVyrobciUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVyrobciUpdate.Click
        ' Calls VehicleManufacturers.Update right away, without waiting for SaveSetting.
        VehicleManufacturers.Update()
    End Sub

    Private Sub chkUseTecdocInsideIS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseTecdocInsideIS.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub chkTecDocAddIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTecDocAddIP.CheckedChanged
        SetTlacitka()
    End Sub
End Class
End Namespace
