' Loads and saves the row with ID 1 of GLOBAL_SidloFirmy through an ADO recordset on the current
' connection. LoadSetting copies its address, contact, ICO/DIC, VAT-payer flag and four
' SpisovaZnacka fields into the form's controls. SaveSetting writes the same controls back to that
' row and commits it with Update. Both methods open the same query, so they always act on one
' record. If that row does not exist, both do nothing.
Imports ADODB

Namespace Setting.ActiveXControls
Public Class sctlSetSidlo
    Public Sub LoadSetting()
        Dim rsData As ADODB.Recordset

        rsData = New ADODB.Recordset
        ' The recordset uses a dynamic cursor with optimistic locking. If no row has ID 1, the
        ' controls keep whatever values they already had.
        rsData.Open("SELECT * from GLOBAL_SidloFirmy WHERE ID=1", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Not rsData.EOF Then
            ' Appending "" turns a Null column into an empty string, so Trim and the assignment do
            ' not fail on missing values.
            txtNazev.Text = Trim(rsData.Fields("ADR_Nazev").Value & "")
            TxtUlice.Text = Trim(rsData.Fields("ADR_Ulice").Value & "")
            TxtMesto.Text = Trim(rsData.Fields("ADR_Mesto").Value & "")
            TxtPsc.Text = Trim(rsData.Fields("ADR_PSC").Value & "")
            TxtOkres.Text = Trim(rsData.Fields("ADR_Okres").Value & "")
            TxtKraj.Text = Trim(rsData.Fields("ADR_Kraj").Value & "")
            ' Fills CboStat from codebook 5 and passes the stored ADR_IDStat as the value to
            ' preselect. A Null ID becomes "" and then Val gives 0.
            MdCore.df.CISELNIK_GetCiselnik(5, CboStat, 1, CInt(Val(rsData.Fields("ADR_IDStat").Value & "")), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)

            txtTelefon.Text = Trim(rsData.Fields("ADR_Telefon").Value & "")
            txtFax.Text = Trim(rsData.Fields("ADR_Fax").Value & "")
            txtMobil.Text = Trim(rsData.Fields("ADR_Mobil").Value & "")
            txtEmail.Text = Trim(rsData.Fields("ADR_Email").Value & "")
            txtWww.Text = Trim(rsData.Fields("ADR_Www").Value & "")

            txtICO.Text = Trim(rsData.Fields("ICO").Value & "")
            txtDIC.Text = Trim(rsData.Fields("DIC").Value & "")

            ' Only a stored value of exactly 1 selects the payer option. For example, Null becomes
            ' "", then Val gives 0, so optNeplatceDPH is checked.
            If Val(rsData.Fields("PlatceDPH").Value & "") = 1 Then
                optPlatceDPH.Checked = True
            Else
                optNeplatceDPH.Checked = True
            End If

            TxtZnacka1.Text = Trim(rsData.Fields("SpisovaZnacka1").Value & "")
            TxtZnacka2.Text = Trim(rsData.Fields("SpisovaZnacka2").Value & "")
            TxtZnacka3.Text = Trim(rsData.Fields("SpisovaZnacka3").Value & "")
            TxtZnacka4.Text = Trim(rsData.Fields("SpisovaZnacka4").Value & "")
        End If
        rsData.Close()
        rsData = Nothing
    End Sub

    Public Sub SaveSetting()
        Dim rsData As ADODB.Recordset

        rsData = New ADODB.Recordset
        ' Uses the same query as LoadSetting, so the save targets the row that was loaded. With no
        ' such row, nothing is written and no error is raised.
        rsData.Open("SELECT * from GLOBAL_SidloFirmy WHERE ID=1", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Try
        If Not rsData.EOF Then
            rsData.Fields("ADR_Nazev").Value = txtNazev.Text
            rsData.Fields("ADR_Ulice").Value = TxtUlice.Text
            rsData.Fields("ADR_Mesto").Value = TxtMesto.Text
            rsData.Fields("ADR_PSC").Value = TxtPsc.Text
            rsData.Fields("ADR_Okres").Value = TxtOkres.Text
            rsData.Fields("ADR_Kraj").Value = TxtKraj.Text
            ' Stores both the shown text and the id of the country. This assumes an item is
            ' selected in CboStat.
            rsData.Fields("ADR_Stat").Value = CboStat.SelectedItem.DisplayText
            rsData.Fields("ADR_IDStat").Value = CboStat.SelectedItem.DataValue

            rsData.Fields("ADR_Telefon").Value = txtTelefon.Text
            rsData.Fields("ADR_Fax").Value = txtFax.Text
            rsData.Fields("ADR_Mobil").Value = txtMobil.Text
            rsData.Fields("ADR_Email").Value = txtEmail.Text
            rsData.Fields("ADR_Www").Value = txtWww.Text

            rsData.Fields("ICO").Value = txtICO.Text
            rsData.Fields("DIC").Value = txtDIC.Text

            ' Writes 1 or 0, which mirrors the mapping used in LoadSetting. The text fields are
            ' saved untrimmed, unlike on load.
            If optPlatceDPH.Checked Then
                rsData.Fields("PlatceDPH").Value = 1
            Else
                rsData.Fields("PlatceDPH").Value = 0
            End If
            rsData.Fields("SpisovaZnacka1").Value = TxtZnacka1.Text
            rsData.Fields("SpisovaZnacka2").Value = TxtZnacka2.Text
            rsData.Fields("SpisovaZnacka3").Value = TxtZnacka3.Text
            rsData.Fields("SpisovaZnacka4").Value = TxtZnacka4.Text

            rsData.Update()
        End If
        Finally
        ' If an assignment or Update throws, the row is left in edit mode. CancelUpdate discards
        ' the half-written values before Close. With no Catch, the exception still reaches the
        ' caller.
        If rsData.EditMode <> EditModeEnum.adEditNone Then rsData.CancelUpdate()
        rsData.Close()
        rsData = Nothing
        End Try
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True in every case.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

End Class
End Namespace
