' A Windows Forms user control that lists the bank accounts stored in GLOBAL_BankovniUcty in a
' grid and lets the user add, edit, delete, refresh and export them. Every reload goes through the
' private Nacist: it builds a query, lets the find bar add its filter, sorts by account number,
' binds the result to Grd and then updates the Edit and Delete buttons. The IDs stored by the
' public Nacist overload are passed to the edit dialog when adding or editing, but they do not
' filter the list. Toolbar clicks, double-clicks and find-bar searches all lead to the same add,
' edit, delete and reload methods.
Namespace Setting.ActiveXControls
Public Class sctlSetBankovniUcty
    Inherits System.Windows.Forms.UserControl

#Region "Deklarace parametrů"
    Public Event SettingChange()
    ''' <summary>
    ''' Backs SettingChanged and starts as False.
    ''' </summary>
    Private iSettingChange As Boolean = False
    ''' <summary>
    ''' Stays -1 until the public Nacist overload supplies a value; it is only passed on to the
    ''' add/edit dialog.
    ''' </summary>
    Private iIDProvozovna As Integer = -1
    Private iIDStredisko As Integer = -1
#End Region

#Region "Konstruktor a destruktor třídy"
    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Uprava  findbaru vyhledávat vše s defaultním filtrem
        AxFindBar1.Init_FindBar("CisloUctu:Číslo účtu;IBAN:IBAN;Banka:Název banky", "<ALL>", "Datum:Datum", "Datum")
    End Sub
#End Region

#Region "Definice vlastností"
    ''' <summary>
    ''' For a Boolean property, Nothing converts to False, so this getter returns False.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "Implementace Interface"
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return Me.iSettingChange
        End Get
    End Property

    ''' <summary>
    ''' Nacteni promennych
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadSetting()

        ' Reloads with whatever IDs were stored earlier, or -1 if the public overload was never
        ' called.
        Me.Nacist()
    End Sub

#End Region

#Region "Metody"
    ''' <summary>
    ''' Stores both IDs before reloading so that later Add_BankUcet and Edit_BankUcet calls pass
    ''' them to the dialog.
    ''' </summary>
    Public Sub Nacist(ByVal IDProvozovna As Integer, ByVal IDStredisko As Integer)
        Me.iIDProvozovna = IDProvozovna
        Me.iIDStredisko = IDStredisko
        Me.Nacist()
    End Sub

    Private Sub Nacist()
        ' CisloUctu is either the domestic form or the IBAN, depending on VolbaTisku, and any
        ' other value gives NULL. For example, a null prefix, number '123' and code '0100' build '
        ' 123/0100', which LTrim turns into '123/0100'. The four ID and flag columns must stay
        ' first, because Grd_InitializeLayout hides columns by position 0 to 3.
        Dim Qry As String = "SELECT     GLOBAL_BankovniUcty.ID , " &
            "            GLOBAL_BankovniUcty.ID_Mena, " &
            "            GLOBAL_BankovniUcty.Je_Hlavni, " &
            "            GLOBAL_BankovniUcty.Je_Platny, " &
            "            CASE WHEN VolbaTisku=1 THEN LTrim(isnull(CisloUctu_Predcisli,'') + ' ' + isnull(CisloUctu_Text,'') + '/' + isnull(CisloUctu_KodBanky,'')) WHEN VolbaTisku=2 THEN IBAN END as CisloUctu ," &
            "            a_Ciselnik.Val_2 AS Mena, " &
            "            Banka_Text AS Banka, " &
            "            CASE WHEN PROVOZOVNY_CIS_Strediska.ID is not null THEN PROVOZOVNY_CIS_Strediska.Number + ' - ' + PROVOZOVNY_CIS_Strediska.Nazev ELSE '<není určeno středisko>' END as Stredisko , " &
            "            CASE WHEN Je_Hlavni=1 THEN 'Tisknout' ELSE 'Netisknout' END as Tisknout, " &
            "            CASE WHEN Je_Platny=1 THEN 'Platný účet' ELSE 'Neplatný účet' END as Platnost " &
            "FROM       GLOBAL_BankovniUcty  " &
            "          LEFT JOIN " &
            "           a_Ciselnik ON a_Ciselnik.ID = GLOBAL_BankovniUcty.ID_Mena " &
            "           LEFT JOIN " &
            "           PROVOZOVNY_CIS_Strediska ON GLOBAL_BankovniUcty.ID_Stredisko=PROVOZOVNY_CIS_Strediska.ID "

        ' The find bar gets the query before sorting, so its filter is applied first.
        Qry = AxFindBar1.SQL_GetTextQry(Qry)
        ' The ORDER BY goes outside the derived table DTBL because SQL Server does not allow ORDER
        ' BY inside a derived table without TOP.
        Qry = "SELECT * FROM (" & Qry & ") DTBL Order by CisloUctu "

        Try
            'Natazeni daty do grid
            Dim ds As New DataSet

            Dim da As New SqlClient.SqlDataAdapter(Qry, Core.NETCore.Database.Connection)
            ' The adapter opens the connection itself if it is closed.
            da.Fill(ds, "dTables")

            'vazba dat na Grid
            Grd.SetDataBinding(ds, "dTables")
            NETCore.Database.Close(da)

            'zneplatneni tlacitek
            Set_Tlacitka()

        Catch ex As Exception
            ' In the Events interface the error goes out as an event instead of a message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        ' Clicking a cell selects the whole single row, which keeps Grd.Selected.Rows in step with
        ' what Set_Tlacitka checks.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        e.Layout.Bands(0).ColHeadersVisible = True
        e.Layout.Bands(0).ColHeaderLines = 2

        ' Hides ID, ID_Mena, Je_Hlavni and Je_Platny by position, not by name. The values stay in
        ' the cells, and ID and Je_Platny are still read by other methods.
        Grd.DisplayLayout.Bands(0).Columns.Item(0).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns.Item(1).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns.Item(2).Hidden = True
        Grd.DisplayLayout.Bands(0).Columns.Item(3).Hidden = True


        '- IDit slouoce pro tisk-----------------------------------
        Grd.DisplayLayout.Bands(0).Columns.Item("CisloUctu").Header.Caption = Translator.LocalizedStringByKey("<LS:1050#>")
        Grd.DisplayLayout.Bands(0).Columns.Item("Mena").Header.Caption = Translator.LocalizedStringByKey("<LS:1051#>")
        Grd.DisplayLayout.Bands(0).Columns.Item("Banka").Header.Caption = Translator.LocalizedStringByKey("<LS:1052#>")
        Grd.DisplayLayout.Bands(0).Columns.Item("Stredisko").Header.Caption = Translator.LocalizedStringByKey("<LS:1053#>")
        Grd.DisplayLayout.Bands(0).Columns.Item("Tisknout").Header.Caption = Translator.LocalizedStringByKey("<LS:1054#>")
        Grd.DisplayLayout.Bands(0).Columns.Item("Platnost").Header.Caption = Translator.LocalizedStringByKey("<LS:1055#>")

        ''- Šířky sloupců

        Grd.DisplayLayout.Bands(0).Columns.Item("Banka").Width = 200

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' Called after the defaults above are set, using a fixed key for the stored layout of this
        ' grid.
        AxFindBar1.LoadVzhled(Grd, "NASTAVENI_BANK_UCTU_GLOBAL_49879846")
        Set_Tlacitka()
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

            ' Concatenating with an empty string turns a null value into text first, so Val gives
            ' 0 and rows with a null Je_Platny are also shown grey and italic. Any error here is
            ' ignored, so the row is still shown unstyled.
            If Val(e.Row.Cells("Je_Platny").Value & "") = 0 Then
                e.Row.Appearance.ForeColor = Color.Gray
                e.Row.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
            End If
        Catch

        End Try

    End Sub


    ''' <summary>
    ''' Pokud se klikne mysi na radek grid, dojde k zpristupneni tlacitek
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp

        Me.Set_Tlacitka()
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp

        Me.Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled only when a row is selected, because Edit_BankUcet and
    ''' Delete_BankUcet read Grd.Selected.Rows(0). This is called after every reload, click and key
    ''' press on the grid.
    ''' </summary>
    Private Sub Set_Tlacitka()
        If Grd.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools.Item("Edit").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools.Item("Delete").SharedProps.Enabled = True
        End If
    End Sub

    Private Sub mn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Add_BankUcet()
    End Sub

    Private Sub mn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Edit_BankUcet()
    End Sub

    Private Sub mn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Delete_BankUcet()
    End Sub


    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = DirectCast(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        ' Finds the element under the pointer at the time of the double-click. Double-clicks on
        ' headers, scroll bars or empty space have no row ancestor and are ignored.
        Dim el As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered

        Dim row As Infragistics.Win.UltraWinGrid.RowUIElement = Nothing
        If TypeOf el Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            row = DirectCast(el, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            row = DirectCast(el.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If row Is Nothing Then
                Exit Sub
            End If
        End If

        Try
            ' Edits only when exactly one row is selected, and any error from the edit is
            ' discarded.
            If Grd.Selected.Rows.Count = 1 Then Edit_BankUcet()
        Catch
        End Try


    End Sub

    Public Sub Add_BankUcet()
        ' A new ID is reserved up front and given to the dialog together with the stored IDs. The
        ' list is reloaded only when the dialog closes with OK.
        Dim f As New EditForms.Add_BankUcet(NETCore.Database.NewID("GLOBAL_BankovniUcty"), iIDProvozovna, iIDStredisko, True)

        If f.ShowDialog() = DialogResult.OK Then
            Me.Nacist()
        End If
    End Sub

    Public Sub Edit_BankUcet()
        ' Needs a selected row, which Set_Tlacitka and the double-click check make sure of before
        ' this is reached.
        Dim f As New EditForms.Add_BankUcet(CInt(Val(Grd.Selected.Rows(0).Cells.Item("ID").Value)), iIDProvozovna, iIDStredisko, False)
        ' The ID is kept rather than the position. After reloading, the row with that ID is
        ' selected if it is still listed, and the list is sorted by CisloUctu.
        Dim SelID As Integer = CInt(Val(Grd.Selected.Rows(0).Cells.Item("ID").Value))
        If f.ShowDialog() = DialogResult.OK Then
            Me.Nacist()
            For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In Grd.Rows
                If CInt(Val(r.Cells.Item("ID").Value)) = SelID Then
                    r.Selected = True
                    Exit For
                End If
            Next
            ' Runs again after the reselection, because Nacist already called it while nothing was
            ' selected.
            Set_Tlacitka()
        End If
    End Sub

    Public Sub Delete_BankUcet()
        ' DeleteRecord is given the confirmation text, and the grid is reloaded only when it
        ' returns True.
        If Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_BankovniUcty", CInt(Val(Grd.Selected.Rows(0).Cells.Item("ID").Value)), True, "Opravdu odstranit vybraný záznam?") Then
            Me.Nacist()
        End If
    End Sub

#End Region

    Private Sub AxFindBar1_Find(ByVal e As AXFindBar.FindEventRaiseBy) Handles AxFindBar1.Find
        ' Each search reloads the list, and Nacist reads the current filter again through
        ' SQL_GetTextQry.
        Me.Nacist()


    End Sub

#Region "Tlacitka v toolbar"

    Private Sub UltraToolbarsManager1_ToolClick_1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        ' The keys must match the tool keys defined in UltraToolbarsManager1, and any other key is
        ' ignored. Export passes Grd itself, so it works on the rows that were loaded into the
        ' grid.
        Select Case e.Tool.Key
            Case "Edit"
                Me.Edit_BankUcet()
            Case "Delete"
                Me.Delete_BankUcet()
            Case "Aktualizovat"
                Me.Nacist()
            Case "Export"
                NETCore.Exporting.DataExporter.ExportGrid(Me.Grd, "", Core.Enums.ExportVyber.Vse)
            Case "Add"
                Me.Add_BankUcet()
        End Select

    End Sub

#End Region


End Class
End Namespace
