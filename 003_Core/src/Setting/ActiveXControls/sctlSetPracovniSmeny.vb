' Lists work shifts, joined to their centre's name, in an Infragistics grid and lets the user add,
' edit, delete and refresh them from a toolbar. Nacist fills a new DataSet and binds it to the
' grid. The grid then raises InitializeLayout, which hides the raw columns and sets captions, and
' InitializeRow for each row, which builds the HH:mm start and end texts and a colour preview. Add
' and Edit open Add_PracovniSmena with an ID and a flag and reload only on OK. Delete runs a
' DELETE over the ADO connection and then reloads. The Edit and Delete tool states follow the
' selection through SetTlacitka.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Infragistics.Win.UltraWinToolbars

Namespace Setting.ActiveXControls
Public Class sctlSetPracovniSmeny
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Backs SettingChanged; within this class it keeps its initial False.
    ''' </summary>
    Dim iSettingChange As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Always False; Delete writes straight to the database and the list is reloaded, so this
    ''' control holds nothing pending to save.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Delegate Sub SettingChangeEventHandler()
    Public Event SettingChange As SettingChangeEventHandler
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            SettingChanged = iSettingChange
        End Get
    End Property

    ''' <summary>
    ''' Public entry point for the host; Nacist also serves Refresh and the reloads after Add, Edit
    ''' and Delete.
    ''' </summary>
    Public Sub LoadSetting()
        Nacist()
    End Sub

    Private Sub Nacist()
        Try

            Dim sSQL As String

            ' The empty Pocatek, Konec and Preview columns give the grid cells that
            ' grd_InitializeRow fills per row. The LEFT OUTER JOIN keeps shifts with no centre,
            ' and for those NazevStrediska is null.
            sSQL = "SELECT      DOCHAZKA_CIS_PracovniSmeny.ID,  " & _
          "          DOCHAZKA_CIS_PracovniSmeny.Zkratka,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.Nazev,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.Popis,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.PocatekH,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.PocatekM,  " & _
          "            '' as Pocatek,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.KonecH,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.KonecM,  " & _
          "            '' as Konec,  " & _
          "            DOCHAZKA_CIS_PracovniSmeny.DelkaHTyden,  " & _
          "            PROVOZOVNY_CIS_Strediska.Nazev as NazevStrediska,  " & _
          "          DOCHAZKA_CIS_PracovniSmeny.Barvatextu, " & _
          "            DOCHAZKA_CIS_PracovniSmeny.Barvapozadi, " & _
          "            '' as Preview" & _
              " FROM       DOCHAZKA_CIS_PracovniSmeny" & _
          " LEFT OUTER JOIN PROVOZOVNY_CIS_Strediska ON DOCHAZKA_CIS_PracovniSmeny.ID_Stredisko = PROVOZOVNY_CIS_Strediska.ID"

            ' Each call builds a new DataSet, so the grid is rebound to fresh data rather than
            ' merged with the old rows.
            Dim da As New SqlDataAdapter(sSQL, NETCore.Database.Connection)
            Dim ds As New DataSet
            da.Fill(ds, "Tbl")

            ' Binding raises InitializeLayout and then InitializeRow for each row; that is where
            ' column visibility and the derived cell values are set.
            grd.SetDataBinding(ds, "Tbl")

            ' Reached only if the fill and the bind succeed; on an exception the handler below
            ' reports the error instead.
            NETCore.Database.Close(da)

        Catch ex As Exception
            ' With the Events interface type the error goes to the event list; every other
            ' interface type shows a message box.
            Select Case CurrentConnection.mdCurrent.User.InterfaceType
                Case Login.Enums.InterfaceTypes.Events
                    ' The message carries the method signature from reflection and the full
                    ' exception text.
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Case Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End Select
        End Try

    End Sub

    Private Sub grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grd.AfterSelectChange
        SetTlacitka()
    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grd.DoubleClick
        ' Double-click opens the editor only for exactly one selected row, and Edit repeats that
        ' check.
        If grd.Selected.Rows.Count = 1 Then
            Edit()
        End If
    End Sub

    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout

        ' Clicking a cell selects the whole row, which the single-row checks in Edit, Delete and
        ' SetTlacitka rely on.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        e.Layout.Override.DefaultRowHeight = 4
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed

        e.Layout.Grid.Height = 0
        e.Layout.Override.CellSpacing = 0
        e.Layout.Override.CellPadding = 0

        e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
        e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        ' The band header is hidden, but column headers stay, each two lines high for the
        ' localized captions.
        e.Layout.Bands(0).HeaderVisible = False
        e.Layout.Bands(0).ColHeaderLines = 2

        ' The raw hour, minute and colour-number columns stay bound because InitializeRow reads
        ' them; only their derived forms are shown.
        e.Layout.Bands(0).Columns("ID").Hidden = True
        e.Layout.Bands(0).Columns("PocatekH").Hidden = True
        e.Layout.Bands(0).Columns("PocatekM").Hidden = True
        e.Layout.Bands(0).Columns("KonecH").Hidden = True
        e.Layout.Bands(0).Columns("KonecM").Hidden = True
        e.Layout.Bands(0).Columns("Barvatextu").Hidden = True
        e.Layout.Bands(0).Columns("Barvapozadi").Hidden = True


        e.Layout.Bands(0).Columns("DelkaHTyden").Width = 80
        e.Layout.Bands(0).Columns("Pocatek").Header.Caption = Translator.LocalizedStringByKey("<LS:1159#>")
        e.Layout.Bands(0).Columns("Nazev").Header.Caption = Translator.LocalizedStringByKey("<LS:1160#>")
        e.Layout.Bands(0).Columns("NazevStrediska").Header.Caption = Translator.LocalizedStringByKey("<LS:1161#>")
        e.Layout.Bands(0).Columns("Konec").Header.Caption = Translator.LocalizedStringByKey("<LS:1162#>")
        e.Layout.Bands(0).Columns("Preview").Header.Caption = Translator.LocalizedStringByKey("<LS:1163#>")
        e.Layout.Bands(0).Columns("DelkaHTyden").Header.Caption = Translator.LocalizedStringByKey("<LS:1164#>")
        e.Layout.Bands(0).Columns("BarvaPozadi").Header.Caption = Translator.LocalizedStringByKey("<LS:1165#>")

    End Sub

    Private Sub grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grd.InitializeRow
        ' A failure at any step ends this row's formatting silently, and cells set before it keep
        ' their values.
        Try
            ' Today's date is built at the stored hour and minute only so it can be formatted;
            ' PocatekH 6 and PocatekM 5 give "06:05". Val turns non-numeric text into 0, so such a
            ' cell shows 00:00, while an hour of 24 makes New Date throw into the empty Catch.
            Dim start As Global.System.DateTime = New Date(Now.Year, Now.Month, Now.Day, CInt(Val(e.Row.Cells("PocatekH").Value)), CInt(Val(e.Row.Cells("PocatekM").Value)), 0)
            e.Row.Cells("Pocatek").Value = Format(start, "HH:mm")
            Dim konec As Global.System.DateTime = New Date(Now.Year, Now.Month, Now.Day, CInt(Val(e.Row.Cells("KonecH").Value)), CInt(Val(e.Row.Cells("KonecM").Value)), 0)
            e.Row.Cells("Konec").Value = Format(konec, "HH:mm")
            ' The colour columns hold KnownColor numbers, which are turned back into colours so
            ' the Preview cell shows the abbreviation in the stored text and background colours.
            e.Row.Cells("Preview").Appearance.BackColor = Color.FromKnownColor(CType(CInt(e.Row.Cells("Barvapozadi").Value), KnownColor))
            e.Row.Cells("Preview").Appearance.ForeColor = Color.FromKnownColor(CType(CInt(e.Row.Cells("Barvatextu").Value), KnownColor))
            e.Row.Cells("Preview").Value = e.Row.Cells("Zkratka").Value
        Catch
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Tool keys must match the keys defined on UltraToolbarsManager1, and an unmatched key
        ' does nothing.
        Select Case e.Tool.Key
            Case "Add"
                Add()
            Case "Edit"
                Edit()
            Case "Delete"
                Delete()
            Case "Refresh"
                Nacist()
        End Select
    End Sub

    Private Sub Add()
        ' A new ID for the shift table is taken before the dialog opens and is passed with True;
        ' Edit passes the selected row's ID with False.
        Dim DialogAdd As New Add_PracovniSmena(NETCore.Database.NewID("DOCHAZKA_CIS_PracovniSmeny"), True)
        DialogAdd.ShowDialog()
        ' The grid is reloaded only on OK, so a cancelled dialog leaves it unchanged. The dialog
        ' is disposed either way because ShowDialog does not dispose it.
        If DialogAdd.DialogResult = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
        DialogAdd.Dispose()
    End Sub

    Private Sub Edit()
        ' The guard also covers the toolbar path, which does not go through grd_DoubleClick.
        If grd.Selected.Rows.Count <> 1 Then Exit Sub
        Dim DialogAdd As New Add_PracovniSmena(CInt(grd.Selected.Rows(0).Cells("ID").Value), False)
        DialogAdd.ShowDialog()
        If DialogAdd.DialogResult = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
        DialogAdd.Dispose()
    End Sub

    Private Sub Delete()
        If grd.Selected.Rows.Count = 1 Then
            ' Nothing is deleted unless the user answers Yes.
            If MsgBox(Translator.LocalizedStringByKey("<LS:1166#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim recSmazat As New ADODB.Recordset
            ' The ID goes through CInt before it is put into the SQL text. The statement runs on
            ' the ADO connection, not on the SqlClient connection that Nacist uses.
            recSmazat.Open("DELETE DOCHAZKA_CIS_PracovniSmeny  WHERE ID=" & CInt(grd.Selected.Rows(0).Cells("ID").Value), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Nacist()
        Else
            ' Reached when no row or several rows are selected.
            MsgBox(Translator.LocalizedStringByKey("<LS:1167#>"), MsgBoxStyle.Information)
            Exit Sub
        End If
    End Sub

    Private Sub SetTlacitka()
        ' Edit and Delete each act on one row, so both are enabled only when exactly one row is
        ' selected.
        If grd.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selection can change through keys and mouse as well as through AfterSelectChange, so the
    ''' tool states are refreshed on each of these events too.
    ''' </summary>
    Private Sub grd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyDown
        SetTlacitka()
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        SetTlacitka()
    End Sub

    Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseDown
        SetTlacitka()
    End Sub

    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        SetTlacitka()
    End Sub

End Class
End Namespace
