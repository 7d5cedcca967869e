' A settings panel for returns that loads and saves three values of
' SettingForReklamaceZpetneListy: the price rule, the automatic-evaluation flag and the default
' return reason. It also lists the VRACENKY_Pravidla evaluation rules in a grid that the user can
' add to, edit, delete from, refresh and export. LoadSetting fills the controls, and SaveSetting
' writes them back. Each change to the rules reloads the grid through NacistHodnoceni, which ends
' by calling SetTlacitka to enable or disable the row-dependent toolbar tools.
Imports Core.Setting


Namespace Setting.ActiveXControls


Public Class sctlSetZpetneListy

    Implements ISettingControl

    Public Event SettingChange As ISettingControl.SettingChangeEventHandler Implements ISettingControl.SettingChange

    ''' <summary>
    ''' Value reported through SettingChanged; it starts as False.
    ''' </summary>
    Private iSettingChange As Boolean = False

    Public ReadOnly Property AllowSave() As Boolean Implements ISettingControl.AllowSave
        Get
            ' Saving is never blocked by this panel.
            Return True
        End Get
    End Property

    Public ReadOnly Property SettingChanged() As Boolean Implements ISettingControl.SettingChanged
        Get
            Return iSettingChange
        End Get
    End Property


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub LoadSetting() Implements ISettingControl.LoadSetting
        ' Fills the price-rule combo and preselects the stored rule ID.
        Core.NETCore.Ceny.Nakupni.Skupinove.GetList_RCRules(Me.cboRefCena, SettingForReklamaceZpetneListy.RCPravidloProOdkup, False)
        Me.chkVyhodnotitAutomaticky.Checked = SettingForReklamaceZpetneListy.AutomatickyVyhodnotit
        ' Fills the reason combo from a code list, preselects the stored reason ID and sorts
        ' ascending by sort index.
        Call MdCore.df.CISELNIK_GetCiselnik(510, Me.CboDuvodVraceni, 1, SettingForReklamaceZpetneListy.IDDuvodVraceni, True, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
        NacistHodnoceni()
    End Sub

    Public Sub SaveSetting() Implements ISettingControl.SaveSetting
        ' Each combo must have a selected item here; its DataValue is converted with CInt before
        ' it is stored.
        SettingForReklamaceZpetneListy.RCPravidloProOdkup = CInt(cboRefCena.SelectedItem.DataValue)
        SettingForReklamaceZpetneListy.AutomatickyVyhodnotit = chkVyhodnotitAutomaticky.Checked
        SettingForReklamaceZpetneListy.IDDuvodVraceni = CInt(CboDuvodVraceni.SelectedItem.DataValue)
    End Sub

    Private Sub btnPravidla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPravidla.Click
        Core.NETCore.Ceny.UI.GetInterface.ShowUI_RCPravidla()
        ' Reloads the combo after the rules dialog closes so that new rules appear. The stored
        ' setting is reselected, so any unsaved choice in the combo is replaced.
        Core.NETCore.Ceny.Nakupni.Skupinove.GetList_RCRules(Me.cboRefCena, SettingForReklamaceZpetneListy.RCPravidloProOdkup, False)
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                ' Add gets a fresh ID from NewID for VRACENKY_Pravidla and passes True, while Edit
                ' passes the selected ID and False. The grid reloads only when the dialog returns
                ' OK.
                Dim frm As New AddZpetnyListVyhodnoceni(Core.NETCore.Database.NewID("VRACENKY_Pravidla"), True)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    NacistHodnoceni()
                End If

            Case "Edit"
                Dim frm As New AddZpetnyListVyhodnoceni(IxleZaGrid1.SelectedID, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    NacistHodnoceni()
                End If

            Case "Delete"
                Dim cmd As New SqlClient.SqlCommand
                Try
                    cmd.CommandText = "DELETE VRACENKY_Pravidla WHERE ID=@ID"
                    ' The selected row's ID is passed as a parameter, not concatenated into the
                    ' SQL.
                    cmd.Parameters.AddWithValue("@ID", IxleZaGrid1.SelectedID)
                    cmd.Connection = Core.NETCore.Database.Connection
                    cmd.ExecuteNonQuery()
                    ' The grid reloads only after a successful delete; on error the message is
                    ' shown and the grid keeps its rows.
                    NacistHodnoceni()

                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

                Finally
                    ' Runs whether the delete succeeded or failed.
                    Core.NETCore.Database.Close(cmd)

                End Try

            Case "Aktualizovat"
                NacistHodnoceni()
            Case "Export"
                Core.NETCore.Exporting.DataExporter.ExportGrid(Me.IxleZaGrid1, "", Core.Enums.ExportVyber.Vse)
        End Select
    End Sub

    Private Sub NacistHodnoceni()
        Try
            Dim sql As String

            ' Maps each IDReseni code to a display label. -1 and any unlisted code share the same
            ' fallback label. Code 1 is split by VratitDodavateli, so IDReseni=1 with
            ' VratitDodavateli=0 gives the plain return label, and any other value gives the
            ' return-to-supplier label. Pipes in Pravidlo become underscores, and rows are sorted
            ' by that replaced text.
            sql = "SELECT	" & _
                  "	ID, " & _
                  "					replace(Pravidlo,'|','_') as Pravidlo, " & _
                  "					CASE " & _
                  "					WHEN IDReseni=-1 THEN 'není nastaveno' " & _
                  "					WHEN IDReseni=1 THEN CASE WHEN VratitDodavateli=0 THEN 'Vratka (dobropis)' ELSE 'Vratka (dobropis) - vrátit dodavateli' END " & _
                  "					WHEN IDReseni=5 THEN 'Storno dokladu' " & _
                  "					WHEN IDReseni=6 THEN 'Odkup' " & _
                  "					WHEN IDReseni=4 THEN 'Vrácení odběrateli' " & _
                  "					ELSE 'není nastaveno' " & _
                  "					END as Reseni" & _
                  " FROM	" & _
                  "		VRACENKY_Pravidla" & _
                  " ORDER BY" & _
                  "	Pravidlo "

            IxleZaGrid1.LoadData(sql, True)

        Catch ex As Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)

        Finally
            ' Runs in Finally so the Edit and Delete tools match the grid even when loading fails.
            SetTlacitka()

        End Try
    End Sub

    Private Sub IxleZaGrid1_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles IxleZaGrid1.InitializeLayout
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        With e.Layout.Bands(0)
            ' Column 0 is the query's ID column; it is hidden from view.
            .Columns(0).Hidden = True
            .Columns("Pravidlo").Header.Caption = "Identifikátor"
            .Columns("Reseni").Header.Caption = "Řešení"

            .Columns("Pravidlo").Width = 80
            .Columns("Pravidlo").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End With
    End Sub

    Private Sub IxleZaGrid1_OnEdit() Handles IxleZaGrid1.OnEdit
        Dim frm As New AddZpetnyListVyhodnoceni(IxleZaGrid1.SelectedID, False)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NacistHodnoceni()
        End If
    End Sub

    Private Sub IxleZaGrid1_OnSelectionChange() Handles IxleZaGrid1.OnSelectionChange
        Call SetTlacitka()
    End Sub

    Private Sub SetTlacitka()
        ' Edit and Delete are usable only while at least one grid row is selected.
        If IxleZaGrid1.Selected.Rows.Count = 0 Then
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
        Else
            Me.UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
        End If
    End Sub

    Private Sub BtnCisDuvodVraceni_Click(sender As System.Object, e As System.EventArgs) Handles BtnCisDuvodVraceni.Click

    End Sub
End Class
End Namespace
