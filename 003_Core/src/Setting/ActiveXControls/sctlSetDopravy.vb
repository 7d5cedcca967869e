' Lists transport groups from DOPRAVA_CIS_SkupinyDoprav in a grid and drives add, edit, delete,
' export and a route-file import from a toolbar. Nacist is the single reload path: it queries,
' rebinds the grid, refreshes toolbar enablement through Set_Tlacitka and raises OnLoadItems with
' the row count. Add and Edit open Add_Doprava and reload only when it returns OK. Grid selection
' events keep the Edit and Delete buttons matched to how many rows are selected. DPDImport asks
' for confirmation, reads a chosen file, empties DOPRAVA_Routen_Trasy, then parses each line with
' GetDataFromString and stores the valid ones through Insert.
Imports System.Windows.Forms
Imports Core.NETCore
Imports Core.CurrentConnection
Imports Core.NETCore.Event.Finder
Imports Core.NETCore.EventsPrivate
Imports System.IO
Imports Core.NETCore.UserInterface

Namespace Setting.ActiveXControls
Public Class sctlSetDopravy

#Region "Setting control"
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist()
    End Sub
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Event SettingChange()
    Private iSettingChange As Boolean = False
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
    ''' <summary>
    ''' Raised after every successful reload with the grid's row count, so listeners see the count
    ''' that matches the new data.
    ''' </summary>
    Public Event OnLoadItems(ByVal Items As Integer)

    ''' <summary>
    ''' Public way to re-query; the constructor has already run one load, so calling this later only
    ''' refreshes.
    ''' </summary>
    Sub LoadSetting()
        Nacist()
    End Sub

#End Region

#Region "Promenne"


#End Region


    ''' <summary>
    ''' The CASE expressions turn flag value 1 into 'ANO' and anything else into 'NE', including
    ''' NULL, because NULL=1 is not true. ID must stay the first selected column, since
    ''' Grd_InitializeLayout hides column 0, and the aliases must match the names that method looks
    ''' up.
    ''' </summary>
    Private Sub Nacist()
        Try
            Dim Query As String = ""
            Query = "SELECT      ID,            NazevDopravy, " & _
                "            CASE when Uhrada_Prevodem=1 THEN 'ANO' ELSE 'NE' END as Prevodem, " & _
                "            CASE when Uhrada_Hotove=1 THEN 'ANO' ELSE 'NE' END as Hotove " & _
                " FROM       DOPRAVA_CIS_SkupinyDoprav  "
            Query &= "  ORDER BY ID Desc "
            Dim Adapter As New SqlClient.SqlDataAdapter(Query, Database.Connection())
            Dim Table As New DataTable()
            Adapter.Fill(Table)
            Grd.DataSource = Table
            Database.Close(Adapter)
            ' Rebinding replaces the rows, so the toolbar state is recomputed from whatever
            ' selection the grid now holds.
            Set_Tlacitka()
            RaiseEvent OnLoadItems(Grd.Rows.Count)
        Catch ex As Exception
            ' With the Events interface type the error is logged as an event instead of being
            ' shown in a message box.
            If mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Captions are looked up by column name, so renaming an alias in Nacist makes these lines
    ''' throw; the catch then reports the error through RaiseErr.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        Try
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            e.Layout.Override.DefaultRowHeight = 4

            e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
            e.Layout.Grid.Height = 0

            e.Layout.Override.CellSpacing = 0
            e.Layout.Override.CellPadding = 0


            e.Layout.Bands(0).Override.CellAppearance.BorderColor = Color.White
            e.Layout.Bands(0).Override.RowAppearance.BorderColor = Color.White
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            e.Layout.Bands(0).ColHeadersVisible = True
            e.Layout.Bands(0).ColHeaderLines = 1


            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

            e.Layout.Bands(0).Columns(0).Hidden = True
            e.Layout.Bands(0).Columns("NazevDopravy").Header.Caption = Translator.LocalizedStringByKey("<LS:1459#>")
            e.Layout.Bands(0).Columns("Hotove").Header.Caption = Translator.LocalizedStringByKey("<LS:1460#>")
            e.Layout.Bands(0).Columns("Prevodem").Header.Caption = Translator.LocalizedStringByKey("<LS:1461#>")

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try
    End Sub

    ''' <summary>
    ''' Zero selected rows disables both buttons. One row enables both. Two or more enable only
    ''' Delete, because Edit opens a single record from Rows(0) while Delete loops over every
    ''' selected row.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Select Case Grd.Selected.Rows.Count
            Case 0
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False

            Case 1
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

            Case Else
                UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

        End Select
    End Sub
    ''' <summary>
    ''' The new ID is reserved from Database.NewID before the dialog opens, and True is passed where
    ''' Edit passes False. The grid reloads only on OK, so cancelling leaves it unchanged.
    ''' </summary>
    Public Sub Add()

        Dim Frm As New Add_Doprava(Database.NewID("DOPRAVA_CIS_SkupinyDoprav"), True)

        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If

    End Sub
    Private Sub Edit()
        ' Relies on exactly one selected row. The toolbar state and the double-click guard ensure
        ' this, and with no selection Rows(0) would throw.
        Dim IDDoprava As Integer = CInt(Grd.Selected.Rows(0).Cells("ID").Value)
        Dim Frm As New Add_Doprava(IDDoprava, False)
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nacist()
        End If
    End Sub
    Private Sub Delete()

        ' Any answer other than Yes aborts before anything is deleted.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1462#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim INT As Integer

        Dim rs As ADODB.Recordset = New ADODB.Recordset
        ' Sends one DELETE per selected row over the ADO connection mdCurrent.ADO rather than
        ' SqlClient. The grid is reloaded only after all the rows have been sent.
        For INT = 0 To Grd.Selected.Rows.Count - 1
            rs.Open("DELETE DOPRAVA_CIS_SkupinyDoprav WHERE ID=" & Grd.Selected.Rows(INT).Cells("ID").Value, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Next
        Nacist()
    End Sub


    ''' <summary>
    ''' Exceptions from any action, including the import, land here and are reported through
    ''' RaiseErr.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key
                Case "Add"
                    Add()
                Case "Edit"
                    Edit()
                Case "Delete"
                    Delete()
                Case "Export"
                    Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
                Case "ImportDPD"
                    DPDImport()
            End Select

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try
    End Sub
    ''' <summary>
    ''' Edits only when the last element under the pointer is a row or lies inside one, so
    ''' double-clicking a header or empty space does nothing. It also needs exactly one selected
    ''' row.
    ''' </summary>
    Private Sub Grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.DoubleClick
        Dim grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim obj As Infragistics.Win.UIElement = grid.DisplayLayout.UIElement.LastElementEntered
        Dim row As Infragistics.Win.UltraWinGrid.RowUIElement
        If TypeOf obj Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            row = CType(obj, Infragistics.Win.UltraWinGrid.RowUIElement)
        Else
            row = CType(obj.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement)), Infragistics.Win.UltraWinGrid.RowUIElement)
            If row Is Nothing Then Exit Sub
        End If
        If Grd.Selected.Rows.Count = 1 Then Edit()


    End Sub


    ''' <summary>
    ''' Selection can change by mouse, keyboard or code, so all three handlers recompute the button
    ''' state.
    ''' </summary>
    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        Set_Tlacitka()
    End Sub

    Private Sub Grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd.KeyUp
        Set_Tlacitka()
    End Sub

    Private Sub Grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grd.MouseUp
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Existing routes are truncated only after a file has been chosen and read, so the old table
    ''' stays when the dialog is cancelled.
    ''' </summary>
    Public Sub DPDImport()
        ' Confirms first because the import replaces every existing route.
        If MsgBox(Translator.LocalizedStringByKey("<LS:1463#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' Open the file to read from.
        Dim fdlgDialog As OpenFileDialog = New OpenFileDialog
        fdlgDialog.Title = Translator.LocalizedStringByKey("<LS:1464#>")

        If fdlgDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim s As String
        ' The file is read whole with Encoding.Default, so its text must be in that encoding to
        ' keep non-ASCII characters intact.
        Using strmReader As StreamReader = New StreamReader(fdlgDialog.FileName, System.Text.Encoding.Default)
            s = strmReader.ReadToEnd()
        End Using

        'smazana soucasna data
        DeleteCurrentData()

        Dim radky As String = s
        ' Splits on vbNewLine, which is CR LF. A file using bare LF stays one long line, Split on
        ' "|" then yields more than 12 fields, and nothing is inserted.
        Dim radecek() As String = Split(radky, vbNewLine)

        Dim INT As Integer
        Dim polozkyDPD As New PolozkyDPD

        ' Stops at Length - 2, skipping the last element. For "a" CRLF "b" CRLF the split gives
        ' {"a","b",""} and the loop covers indexes 0 and 1. If the file has no trailing newline,
        ' its last data line is skipped too.
        For INT = 0 To radecek.Length - 2
            ' Lines starting with # are treated as comments. An empty line is not skipped here,
            ' but it is rejected by the field-count check.
            If Mid(radecek(INT), 1, 1) <> "#" Then
                polozkyDPD = GetDataFromString(radecek(INT))
                If polozkyDPD.IsValid = True Then
                    ' Progress is reported only for valid lines, using Length - 2 as the total and
                    ' the line index as the position.
                    NETCore.UserInterface.MainForm.GetNew().RaiseProgress(radecek.Length - 2, INT, Translator.LocalizedStringByKey("<LS:1465#>"))
                    'vlozeni dat
                    Insert(polozkyDPD)
                End If
            End If
        Next

        NETCore.UserInterface.MainForm.GetNew.RaiseProgress()

    End Sub

    Sub DeleteCurrentData()
        ' Empties the whole route table, whatever ID_Doprava its rows carry.
        Dim cm As New SqlClient.SqlCommand("TRUNCATE TABLE DOPRAVA_Routen_Trasy", Database.Connection)
        cm.ExecuteNonQuery()
        Database.Close(cm)
    End Sub

    ''' <summary>
    ''' Invalid items are ignored. For a valid one, a new ID comes from Database.NewID and the row
    ''' with that ID is set by a parameterised UPDATE. ID_Doprava is passed as a string.
    ''' </summary>
    Sub Insert(ByVal data As PolozkyDPD)
        If data.IsValid Then
            Dim id As Integer = Database.NewID("DOPRAVA_Routen_Trasy")

            Dim cm As New SqlClient.SqlCommand("UPDATE DOPRAVA_Routen_Trasy SET ID_Doprava=@ID_Doprava, Kod_Zeme=@Kod_Zeme, PSC_OD=@PSC_OD, PSC_DO=@PSC_DO, Servisni_Kod=@Servisni_Kod, Depo=@Depo, Trasa=@Trasa WHERE ID=@ID", Database.Connection)
            cm.Parameters.AddWithValue("@ID_Doprava", CStr(data.ID_Doprava))
            cm.Parameters.AddWithValue("@Kod_Zeme", data.Kod_Zeme)
            cm.Parameters.AddWithValue("@PSC_OD", data.PSC_OD)
            cm.Parameters.AddWithValue("@PSC_DO", data.PSC_DO)
            cm.Parameters.AddWithValue("@Servisni_Kod", data.Servisni_Kod)
            cm.Parameters.AddWithValue("@Depo", data.Depo)
            cm.Parameters.AddWithValue("@Trasa", data.Trasa)
            cm.Parameters.AddWithValue("@ID", id)
            cm.ExecuteNonQuery()
            Database.Close(cm)
        End If
    End Sub

    ''' <summary>
    ''' A line is accepted only if splitting on "|" gives exactly 12 fields. Fields 0, 1, 2, 3, 7
    ''' and 9 are trimmed and kept, and ID_Doprava is always 1. For example,
    ''' "CZ|10000|19999|101|a|b|c|D1|d|T5|e|f" yields Kod_Zeme CZ, PSC_OD 10000, PSC_DO 19999,
    ''' Servisni_Kod 101, Depo D1 and Trasa T5. Eleven or thirteen fields give IsValid False.
    ''' </summary>
    Function GetDataFromString(ByVal data As String) As PolozkyDPD
        Dim i As Integer 'pro cyklus
        Dim Radek As String() 'rozklad vstupniho radku
        Radek = Split(data, "|")
        Dim Dpd_polozka As New PolozkyDPD 'naplneni objektu pro vraceni
        i = 0
        Try
            If Radek.Length = 12 Then 'kontrola delky radku
                ' The body does not use i and repeats the same assignments on each pass, so the
                ' result equals a single pass.
                For i = 0 To Radek.Length - 1
                    Dpd_polozka.ID_Doprava = 1
                    Dpd_polozka.Kod_Zeme = Trim(Radek(0).ToString)
                    Dpd_polozka.PSC_OD = Trim(Radek(1).ToString)
                    Dpd_polozka.PSC_DO = Trim(Radek(2).ToString)
                    Dpd_polozka.Servisni_Kod = Trim(Radek(3).ToString)
                    Dpd_polozka.Depo = Trim(Radek(7).ToString)
                    Dpd_polozka.Trasa = Trim(Radek(9).ToString)
                    Dpd_polozka.IsValid = True
                Next i
                Return Dpd_polozka
            End If
            Dpd_polozka.IsValid = False
            Return Dpd_polozka
        Catch ex As Exception
            Dpd_polozka.IsValid = False
            Return Dpd_polozka
        End Try
    End Function

    ''' <summary>
    ''' One parsed route line. As a structure it is returned by value, and a fresh instance has
    ''' IsValid False until parsing sets it.
    ''' </summary>
    Structure PolozkyDPD
        Dim ID_Doprava As Integer
        Dim Kod_Zeme As String
        Dim PSC_OD As String
        Dim PSC_DO As String
        Dim Servisni_Kod As String
        Dim Depo As String
        Dim Trasa As String
        Dim IsValid As Boolean
    End Structure

End Class
End Namespace
