' Shows the most recent logged phone calls in a grid and keeps the list current. PopulateLines
' queries the call log for the row count picked in Cbo_Mena and refills one DataSet table that the
' grid stays bound to. The private events handler triggers that load when event handling starts
' and again whenever a call is reported completed. Grid events then hide the key columns, set
' captions and layout, and compute each row's duration text. After every load, event_NewCalls
' reports the row count to the host.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinDataSource
Imports Core.NETCore.Exporting
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsWatcher.Enums
Imports Core.NETCore.EventsPrivate


Public Class ctlPhoneCalls

    ''' <summary>
    ''' The row-limit choices use the same number for value and display text, and that value is
    ''' inserted straight into the query's TOP clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Cbo_Mena.Items.Add(5, 5)
        Cbo_Mena.Items.Add(10, 10)
        Cbo_Mena.Items.Add(20, 20)
        Cbo_Mena.Items.Add(50, 50)
        Cbo_Mena.Items.Add(100, 100)
        Cbo_Mena.Items.Add(200, 200)
        Cbo_Mena.Items.Add(1000, 1000)
        ' Selecting the first item raises ValueChanged, but Loaded is still False, so no query
        ' runs while the control is being built.
        Cbo_Mena.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Raised after every successful load with the number of grid rows, which is at most the
    ''' selected row limit.
    ''' </summary>
    Public Event event_NewCalls(ByVal CallsCount As Integer)

    ''' <summary>
    ''' Supplies the start and global event notifications that drive reloading.
    ''' </summary>
    Private WithEvents SystemEvents As New NETCore.EventsPrivate.Service.FormPrivateEventsHandler
    ''' <summary>
    ''' Set only after the first load that comes from the start event, so combo changes before then
    ''' do not query the database.
    ''' </summary>
    Private Loaded As Boolean = False
    ''' <summary>
    ''' Holds the single table "Tbl". The grid binds to it once, and later loads refill it in place.
    ''' </summary>
    Dim DS As New DataSet

    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs)
        SystemEvents.Dispose()
    End Sub

    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, _
                                 ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) _
    Handles SystemEvents.GlobalEventHandled
        ' Notifications can still arrive after the control is disposed, so they are ignored at
        ' that point.
        If Me.IsDisposed Then Exit Sub
        Select Case IDEvent
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_NewCallCompleted
                PopulateLines()
        End Select
    End Sub

    ''' <summary>
    ''' The first load happens here, and only after it does Loaded allow combo changes to reload.
    ''' </summary>
    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        PopulateLines()
        Loaded = True
    End Sub

    Sub InitCallsList()
        PopulateLines()
    End Sub

    ''' <summary>
    ''' Every reload goes through here: start and call-completed events, the Refresh tool, combo
    ''' changes and InitCallsList. Any failure is reported rather than thrown.
    ''' </summary>
    Private Sub PopulateLines()
        Try
            Dim Sql As String
            ' Returns only log rows with ID_Vyhodnoceni = 1, newest ID first. RingStart takes the
            ' ring time when ID_Smer is 1 and the dial time otherwise. Ikona and DobaHovoru are
            ' empty placeholders that the grid fills in.
            Sql = "SELECT      TOP " & Cbo_Mena.SelectedItem.DataValue & " " & _
                  "           NETCOM_PhoneLines_Log.ID, " & _
                  "           NETCOM_PhoneLines_Log.CallTime , " & _
                  "           '' as Ikona , " & _
                  "           NETCOM_PhoneLines_CIS_SmerHovoru.Text as Smer , " & _
                  "           CASE WHEN ID_Smer=1 THEN NETCOM_PhoneLines_Log.RingStart ELSE NETCOM_PhoneLines_Log.DialStart END as RingStart, " & _
                  "           NETCOM_PhoneLines.Line_Name as Linka, " & _
                  "           NETCOM_PhoneLines_Log.CallerID , " & _
                  "           v_KONTAKTY_Nazev.Nazev as Volajici , " & _
                  "           '' as DobaHovoru , " & _
                  "           isnull(v_UZIVATELE_Jmeno.Uzivatel,'')  as Uzivatel  " & _
                  "FROM       NETCOM_PhoneLines_Log with (nolock) " & _
                  "           LEFT JOIN NETCOM_PhoneLines with (nolock) ON NETCOM_PhoneLines_Log.ID_Line=NETCOM_PhoneLines.ID " & _
                  "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines_Log.ID_User=v_UZIVATELE_Jmeno.ID " & _
                  "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines_Log.ID_Kontakt " & _
                  "           LEFT JOIN NETCOM_PhoneLines_CIS_SmerHovoru with (nolock) ON NETCOM_PhoneLines_CIS_SmerHovoru.ID=NETCOM_PhoneLines_Log.ID_Smer " & _
                  "WHERE      NETCOM_PhoneLines_Log.ID_Vyhodnoceni=1 " & _
                  "ORDER BY   NETCOM_PhoneLines_Log.ID Desc   "
            Dim Da As New SqlDataAdapter(Sql, NETCore.Database.Connection)
            ' The table is emptied rather than replaced, so the existing grid binding sees the new
            ' rows. On the first call there is no table yet, and Fill creates it.
            If DS.Tables.Count > 0 Then
                DS.Tables("Tbl").Clear()
            End If
            Da.Fill(DS, "Tbl")

            NETCore.Database.Close(Da)

            ' Set after each fill because the first fill creates the column.
            DS.Tables(0).Columns("RingStart").ReadOnly = True

            ' Binding happens only once, and later fills show up through the same DataSet.
            If (Grd.DataSource Is Nothing) Then Grd.SetDataBinding(DS, "Tbl")
            RaiseEvent event_NewCalls(Grd.Rows.Count)
        Catch ex As Exception
            ' The Events interface gets the error as an event instead of a modal message box.
            If (CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events) Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
            End If
        End Try


    End Sub

    ''' <summary>
    ''' The columns are fixed by the query's column order and aliases, so renaming an alias in
    ''' PopulateLines requires the matching change here.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, _
                                     ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        e.Layout.Override.AllowRowFiltering = DefaultableBoolean.True

        ' Columns 0 and 1 are ID and CallTime, by their position in the SELECT list.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True

        e.Layout.Bands(0).Columns("Ikona").Header.Caption = ""
        e.Layout.Bands(0).Columns("Smer").Header.Caption = Translator.LocalizedStringByKey("<LS:269#>")
        e.Layout.Bands(0).Columns("RingStart").Header.Caption = Translator.LocalizedStringByKey("<LS:270#>")
        e.Layout.Bands(0).Columns("Linka").Header.Caption = Translator.LocalizedStringByKey("<LS:271#>")
        e.Layout.Bands(0).Columns("CallerID").Header.Caption = Translator.LocalizedStringByKey("<LS:272#>")
        e.Layout.Bands(0).Columns("Volajici").Header.Caption = Translator.LocalizedStringByKey("<LS:273#>")
        e.Layout.Bands(0).Columns("DobaHovoru").Header.Caption = Translator.LocalizedStringByKey("<LS:274#>")
        e.Layout.Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:275#>")


        e.Layout.Bands(0).Columns("Ikona").Format = ""
        e.Layout.Bands(0).Columns("Smer").Format = ""
        ' RingStart is shown as day.month.year with 24-hour time.
        e.Layout.Bands(0).Columns("RingStart").Format = "dd.MM.yyyy HH:mm:ss"
        e.Layout.Bands(0).Columns("Linka").Format = ""
        e.Layout.Bands(0).Columns("CallerID").Format = ""
        e.Layout.Bands(0).Columns("Volajici").Format = ""
        e.Layout.Bands(0).Columns("DobaHovoru").Format = ""
        e.Layout.Bands(0).Columns("Uzivatel").Format = ""

        e.Layout.Bands(0).Columns("Ikona").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Linka").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("Smer").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("RingStart").Header.VisiblePosition = 4
        e.Layout.Bands(0).Columns("DobaHovoru").Header.VisiblePosition = 5
        e.Layout.Bands(0).Columns("CallerID").Header.VisiblePosition = 6
        e.Layout.Bands(0).Columns("Volajici").Header.VisiblePosition = 7
        e.Layout.Bands(0).Columns("Uzivatel").Header.VisiblePosition = 8

        e.Layout.Bands(0).Columns("Ikona").CellAppearance.TextHAlign = HAlign.Left
        e.Layout.Bands(0).Columns("Smer").CellAppearance.TextHAlign = HAlign.Left
        e.Layout.Bands(0).Columns("Linka").CellAppearance.TextHAlign = HAlign.Left
        e.Layout.Bands(0).Columns("RingStart").CellAppearance.TextHAlign = HAlign.Center
        e.Layout.Bands(0).Columns("DobaHovoru").CellAppearance.TextHAlign = HAlign.Center
        e.Layout.Bands(0).Columns("CallerID").CellAppearance.TextHAlign = HAlign.Left
        e.Layout.Bands(0).Columns("Volajici").CellAppearance.TextHAlign = HAlign.Left
        e.Layout.Bands(0).Columns("Uzivatel").CellAppearance.TextHAlign = HAlign.Left

        e.Layout.Bands(0).Columns("Ikona").Width = 30
        e.Layout.Bands(0).Columns("Smer").Width = 70
        e.Layout.Bands(0).Columns("Linka").Width = 110
        e.Layout.Bands(0).Columns("RingStart").Width = 100
        e.Layout.Bands(0).Columns("DobaHovoru").Width = 60
        e.Layout.Bands(0).Columns("CallerID").Width = 90
        e.Layout.Bands(0).Columns("Volajici").Width = 150
        e.Layout.Bands(0).Columns("Uzivatel").Width = 120

        e.Layout.Bands(0).Columns("Linka").CellAppearance.FontData.Bold = DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Linka").CellAppearance.FontData.Name = "Arial"

    End Sub

    ''' <summary>
    ''' CallTime is read as a tick count (100 ns units) and written into DobaHovoru as hh:mm:ss. The
    ''' Hours component excludes whole days, so a call of 25 hours would show as 01:00:00.
    ''' </summary>
    Private Sub Grd_InitializeRow(ByVal sender As Object, _
                                  ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' Appending "" turns a null into "", and Val gives 0, so the result is 00:00:00. For
            ' example, 1234000000 ticks is 123.4 s, which shows as 00:02:03.
            Dim ts As New TimeSpan(CLng(Val(e.Row.Cells("CallTime").Value & "")))
            e.Row.Cells("DobaHovoru").Value = _
                ts.Hours.ToString.PadLeft(2, "0"c) & ":" & _
                ts.Minutes.ToString.PadLeft(2, "0"c) & ":" & _
                ts.Seconds.ToString.PadLeft(2, "0"c)
        Catch
            ' A conversion failure is passed to RaiseErr with False, and the row keeps whatever
            ' value DobaHovoru already had.
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, _
                                                ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick


        ' Refresh reloads using the currently selected row limit.
        Select Case e.Tool.Key
            Case "Refresh"
                PopulateLines()
            Case "Seting"
        End Select


        Select Case e.Tool.Key
            Case "Export"
                ' Exports what the grid currently holds, which is at most the selected number of
                ' rows.
                Core.NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Core.Enums.ExportVyber.Vse)
        End Select
    End Sub

    ''' <summary>
    ''' After the first load, each change of row limit re-runs the query with the new TOP value.
    ''' </summary>
    Private Sub Cbo_Mena_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbo_Mena.ValueChanged
        If Loaded Then PopulateLines()
    End Sub

End Class
