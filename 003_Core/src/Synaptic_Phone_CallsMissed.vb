' Shows recent missed phone calls from the line log in a grid, filtered by handled state and
' capped at a row count chosen in a combo. Every reload goes through PopulateLines, which rebuilds
' the query, binds a fresh DataSet and raises event_MissedCalls with the loaded row count. Reloads
' follow a global new-missed-call event, the start of event handling, combo changes once Loaded is
' set, the Refresh tool, an OK from the remark dialog, and hiding selected calls.
' Grd_InitializeRow then fills the ring duration and icon for each row.
Imports Core.NETCore

Public Class Synaptic_Phone_CallsMissed

#Region "Declarations"

    ''' <summary>
    ''' Each value picks a filter in PopulateLines: All adds no condition, Finished keeps
    ''' MissedHiden=1 and UnFinished keeps MissedHiden=0, where NULL counts as 0.
    ''' </summary>
    Public Enum ViewMissedCallsType
        All = 1
        UnFinished = 2
        Finished = 3
    End Enum

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to its global events.
    ''' </summary>
    Private WithEvents SystemEvents As New NETCore.EventsPrivate.Service.FormPrivateEventsHandler
    ''' <summary>
    ''' Raised after each successful reload, carrying the number of rows now in the grid.
    ''' </summary>
    Public Event event_MissedCalls(ByVal CallsCount As Integer)
    ''' <summary>
    ''' Keeps the combo ValueChanged handlers from querying while the constructor sets
    ''' SelectedIndex; it becomes True after the first load.
    ''' </summary>
    Dim Loaded As Boolean = False

#End Region

#Region "Initialize"

    Sub New()
        InitializeComponent()

        ' DataValue is pasted into the query as the TOP count, so selecting 20 loads the 20 newest
        ' calls; index 0 makes 5 the default.
        Cbo_Mena.Items.Add(5, 5)
        Cbo_Mena.Items.Add(10, 10)
        Cbo_Mena.Items.Add(20, 20)
        Cbo_Mena.Items.Add(50, 50)
        Cbo_Mena.Items.Add(100, 100)
        Cbo_Mena.Items.Add(200, 200)
        Cbo_Mena.Items.Add(1000, 1000)

        Cbo_Mena.SelectedIndex = 0

        ' UnFinished is added first, so SelectedIndex 0 shows only unhandled calls by default.
        cboTypHovoru.Items.Add(ViewMissedCallsType.UnFinished, "Nevyřízené")
        cboTypHovoru.Items.Add(ViewMissedCallsType.Finished, "Vyřízené")
        cboTypHovoru.Items.Add(ViewMissedCallsType.All, "Všechny")

        cboTypHovoru.SelectedIndex = 0
    End Sub

#End Region

#Region "Handlers"

    ''' <summary>
    ''' Releases the events handler object created with the form.
    ''' </summary>
    Private Sub ThisDisposed(sender As Object, e As System.EventArgs)
        SystemEvents.Dispose()
    End Sub

    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled
        ' Events can arrive after the form is disposed, so the handler exits before touching the
        ' grid.
        If IsDisposed Then Exit Sub
        Select Case IDEvent
            ' Only the new-missed-call event triggers a reload; every other event is ignored.
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_NewMisedCall
                PopulateLines()
        End Select
    End Sub

    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        If IsDisposed Then Exit Sub
        ' Initial load when global event handling starts; setting Loaded afterwards lets the
        ' combos trigger reloads.
        PopulateLines()
        Loaded = True
    End Sub


#End Region

#Region "Methods"

    ''' <summary>
    ''' Lets the host force a load without waiting for the start-handling event.
    ''' </summary>
    Public Sub ExternalInit()
        PopulateLines()
    End Sub

    Private Sub PopulateLines()
        Try

            Dim polo As String = ""
            ' The selected call type's DataValue is cast to the enum value to choose the extra
            ' WHERE fragment.
            Select Case CInt(Me.cboTypHovoru.SelectedItem.DataValue)
                Case ViewMissedCallsType.All
                    polo = ""
                Case ViewMissedCallsType.Finished
                    polo = "  AND isnull(MissedHiden,0)=1 "
                Case ViewMissedCallsType.UnFinished
                    polo = "  AND isnull(MissedHiden,0)=0 "
            End Select

            ' Rows come newest first by log ID, limited to ID_Vyhodnoceni=2 and RingTimeSeconds>1.
            ' LEFT JOINs keep calls with no line, user or contact, and a missing user shows the
            ' literal '<není>'. Ikona and DobaZvoneni are empty placeholders that InitializeRow
            ' fills for each row.
            Dim SQL As String = "SELECT      TOP " & Cbo_Mena.SelectedItem.DataValue & " " & _
                                "           NETCOM_PhoneLines_Log.ID, " & _
                                "           NETCOM_PhoneLines_Log.RingTime , " & _
                                "           '' as Ikona , " & _
                                "           NETCOM_PhoneLines_Log.RingStart , " & _
                                "           NETCOM_PhoneLines.Line_Name as Linka, " & _
                                "           NETCOM_PhoneLines_Log.CallerID , " & _
                                "           v_KONTAKTY_Nazev.Nazev as Volajici , " & _
                                "           '' as DobaZvoneni , " & _
                                "           isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel,  " & _
                                "           isnull(MissedHiden,0) as MissedHiden  " & _
                                "FROM       NETCOM_PhoneLines_Log with (nolock) " & _
                                "           LEFT JOIN NETCOM_PhoneLines with (nolock) ON NETCOM_PhoneLines_Log.ID_Line=NETCOM_PhoneLines.ID " & _
                                "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines_Log.ID_User=v_UZIVATELE_Jmeno.ID " & _
                                "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines_Log.ID_Kontakt " & _
                                "WHERE      NETCOM_PhoneLines_Log.ID_Vyhodnoceni=2 AND RingTimeSeconds>1 " & polo & _
                                "ORDER BY   NETCOM_PhoneLines_Log.ID Desc   "

            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(SQL, Database.Connection)
            ' A new DataSet is filled on every call, and the grid is rebound to its "Tbl" table.
            da.Fill(ds, "Tbl")

            Grd.SetDataBinding(ds, "Tbl")

            ' The connection is closed right after the fill because the grid works only on the
            ' in-memory table.
            Database.Close(da)

            ' Stops the call start time from being edited in the grid.
            ds.Tables(0).Columns("RingStart").ReadOnly = True

            ' FireInitializeRow makes Grd_InitializeRow run for every row, recomputing duration
            ' text and icons after the rebind.
            Grd.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
            ' The count is bounded by the TOP value: with 5 selected it is never above 5.
            RaiseEvent event_MissedCalls(Grd.Rows.Count)

            Loaded = True
        Catch ex As Exception

            ' In the Events interface the error goes to the event log list instead of a
            ' blocking message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' Both branches report the current method signature plus the full exception text;
                ' nothing is rethrown.
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub Grd_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Grd.AfterSelectChange
        ' Reapplies the enabled state of the hide tool after each selection change.
        SetTlacitka()
    End Sub

    Private Sub Grd_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles Grd.DoubleClickRow
        Try
            ' Val on the cell text turns an empty ID into 0; any failure is swallowed.
            EditItem(Val(e.Row.Cells("ID").Value & ""))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Configures the grid once per binding: auto-fit widths, row filtering, and extended row
    ''' selection so several calls can be hidden at once.
    ''' </summary>
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout

        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended

        e.Layout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        ' Indexes 0 and 1 rely on the SELECT order, which puts ID and RingTime first.
        e.Layout.Bands(0).Columns(0).Hidden = True
        e.Layout.Bands(0).Columns(1).Hidden = True
        e.Layout.Bands(0).Columns("MissedHiden").Hidden = True

        e.Layout.Bands(0).Columns("Ikona").Header.Caption = ""
        e.Layout.Bands(0).Columns("RingStart").Header.Caption = Translator.LocalizedStringByKey("<LS:282#>")
        e.Layout.Bands(0).Columns("Linka").Header.Caption = Translator.LocalizedStringByKey("<LS:283#>")
        e.Layout.Bands(0).Columns("CallerID").Header.Caption = Translator.LocalizedStringByKey("<LS:284#>")
        e.Layout.Bands(0).Columns("Volajici").Header.Caption = Translator.LocalizedStringByKey("<LS:285#>")
        e.Layout.Bands(0).Columns("DobaZvoneni").Header.Caption = Translator.LocalizedStringByKey("<LS:286#>")
        e.Layout.Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:287#>")

        e.Layout.Bands(0).Columns("Ikona").Format = ""
        e.Layout.Bands(0).Columns("RingStart").Format = "dd.MM.yyyy HH:mm:ss"
        e.Layout.Bands(0).Columns("Linka").Format = ""
        e.Layout.Bands(0).Columns("CallerID").Format = ""
        e.Layout.Bands(0).Columns("Volajici").Format = ""
        e.Layout.Bands(0).Columns("DobaZvoneni").Format = ""
        e.Layout.Bands(0).Columns("Uzivatel").Format = ""

        e.Layout.Bands(0).Columns("Ikona").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Linka").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("RingStart").Header.VisiblePosition = 3
        e.Layout.Bands(0).Columns("DobaZvoneni").Header.VisiblePosition = 4
        e.Layout.Bands(0).Columns("CallerID").Header.VisiblePosition = 5
        e.Layout.Bands(0).Columns("Volajici").Header.VisiblePosition = 6
        e.Layout.Bands(0).Columns("Uzivatel").Header.VisiblePosition = 7

        e.Layout.Bands(0).Columns("Ikona").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("Linka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("RingStart").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        e.Layout.Bands(0).Columns("DobaZvoneni").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        e.Layout.Bands(0).Columns("CallerID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("Volajici").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Bands(0).Columns("Uzivatel").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

        e.Layout.Bands(0).Columns("Ikona").Width = 30
        e.Layout.Bands(0).Columns("Linka").Width = 110
        e.Layout.Bands(0).Columns("RingStart").Width = 100
        e.Layout.Bands(0).Columns("DobaZvoneni").Width = 60
        e.Layout.Bands(0).Columns("CallerID").Width = 90
        e.Layout.Bands(0).Columns("Volajici").Width = 150
        e.Layout.Bands(0).Columns("Uzivatel").Width = 120

        e.Layout.Bands(0).Columns("Linka").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.Layout.Bands(0).Columns("Linka").CellAppearance.FontData.Name = "Tahoma"

        ' Every row gets the plain call icon here; InitializeRow replaces it for handled calls.
        e.Layout.Bands(0).Columns("Ikona").CellAppearance.Image = ImgCall.Image

    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try
            ' RingTime is read as TimeSpan ticks of 100 ns. For 150,000,000 ticks the text is
            ' "00:00:15", and 36,000,000,000 gives "01:00:00". The days component is not shown, so
            ' 25 hours displays as "01:00:00".
            Dim RingTime As New TimeSpan(Val(e.Row.Cells("RingTime").Value & ""))
            e.Row.Cells("DobaZvoneni").Value = RingTime.Hours.ToString.PadLeft(2, "0") & ":" & _
                                               RingTime.Minutes.ToString.PadLeft(2, "0") & ":" & _
                                               RingTime.Seconds.ToString.PadLeft(2, "0")
            ' Handled calls (MissedHiden=1) show the OK icon; others keep the column default.
            If e.Row.Cells("MissedHiden").Value = 1 Then e.Row.Cells("Ikona").Appearance.Image = imgCallOK.Image
        Catch
        End Try

    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            ' The Refresh tool reloads with the current combo selections.
            Case "Refresh"
                PopulateLines()
            Case "Seting"
        End Select


        Select Case e.Tool.Key
            Case "Odstranit"
                Dim i As Integer

                ' Each selected row is marked handled with its own UPDATE, then one reload drops
                ' them from the UnFinished view.
                For i = 0 To Grd.Selected.Rows.Count - 1
                    HideItem(Grd.Selected.Rows(i).Cells("ID").Value)
                Next
                PopulateLines()
            Case "Export"
                NETCore.Exporting.DataExporter.ExportGrid(Grd, "", Enums.ExportVyber.Vse)
        End Select

    End Sub

#Region "Metody pro testování"

    ''' <summary>
    ''' Opens the remark dialog for the call and reloads only when it returns OK; errors are
    ''' swallowed.
    ''' </summary>
    Private Sub EditItem(ByVal ID As Integer)
        Try
            Using EditForm As New frmAddMissedCallRemark(ID)
                If EditForm.ShowDialog() = DialogResult.OK Then
                    PopulateLines()
                End If
            End Using
        Catch
        End Try

    End Sub

    Private Sub HideItem(ByVal ID As Integer)
        Dim SQL As New SqlClient.SqlCommand
        Try
            ' Marks the call as handled and records the current user's ID as the one who hid it.
            SQL.CommandText = "UPDATE NETCOM_PhoneLines_Log SET MissedHiden=1, MissedHidenIDUser=" & CurrentConnection.mdCurrent.User.ID & " WHERE ID=" & ID
            SQL.Connection = Database.Connection
            SQL.ExecuteNonQuery()
        Catch
        Finally
            ' Runs whether or not the update succeeded; update errors themselves are swallowed.
            Database.Close(SQL)
        End Try
    End Sub


#End Region
    Private Sub Cbo_Mena_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbo_Mena.ValueChanged
        ' Ignored until the first load so setting up the combos in the constructor does not query.
        If Loaded Then PopulateLines()
    End Sub

    Private Sub cboTypHovoru_ValueChanged(sender As Object, e As EventArgs) Handles cboTypHovoru.ValueChanged
        ' Same guard as the count combo: switching the call type reloads only after Loaded is set.
        If Loaded Then PopulateLines()

    End Sub

#End Region

#Region "Metody"

    ''' <summary>
    ''' The hide tool is enabled only while at least one grid row is selected.
    ''' </summary>
    Private Sub SetTlacitka()
        If Grd.Selected.Rows.Count = 0 Then
            UltraToolbarsManager1.Tools.Item("Odstranit").SharedProps.Enabled = False
        Else
            UltraToolbarsManager1.Tools.Item("Odstranit").SharedProps.Enabled = True
        End If
    End Sub


#End Region


End Class
