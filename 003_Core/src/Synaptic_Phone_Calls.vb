' A user control that lists recent logged phone calls in a grid, loading them from the database
' with a row limit picked in a combo box. The list is reloaded when the event service starts
' handling, when it reports a completed new call, when the Refresh tool is clicked, when
' ExternalInit is called, and when the limit changes after the first load. Each reload fills a
' fresh DataSet, rebinds the grid, forces InitializeRow on every row so the duration column is
' computed from CallTime, and raises event_NewCalls with the row count. The Loaded flag keeps the
' combo's first selection from running a query before the event service has started.
Imports Core.NETCore.EventsWatcher

Public Class Synaptic_Phone_Calls
    Inherits System.Windows.Forms.UserControl

#Region "Sub New"

    Public Sub New()
        Me.InitializeComponent()

        ' Each item uses the same number as data value and display text, and PopulateLines reads
        ' DataValue as the TOP row count. Selecting index 0 makes 5 the starting limit; any
        ' ValueChanged raised here does nothing because Loaded is still False.
        Me.Cbo_Mena.Items.Add(5, 5)
        Me.Cbo_Mena.Items.Add(10, 10)
        Me.Cbo_Mena.Items.Add(20, 20)
        Me.Cbo_Mena.Items.Add(50, 50)
        Me.Cbo_Mena.Items.Add(100, 100)
        Me.Cbo_Mena.Items.Add(200, 200)
        Me.Cbo_Mena.Items.Add(1000, 1000)
        Me.Cbo_Mena.SelectedIndex = 0
    End Sub
#End Region

#Region "NETCOM_Events"

    ''' <summary>
    ''' objekt ktery prijima zpravy z NETCOM
    ''' </summary>
    Private WithEvents SystemEvents As New NETCore.EventsPrivate.Service.FormPrivateEventsHandler()

#End Region

#Region "event_FV136_Event"
    ''' <summary>
    ''' The events handler is created and owned by this control, so it is disposed together with it.
    ''' </summary>
    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.SystemEvents.Dispose()
    End Sub

    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled
        ' Events can still arrive after the control is disposed; without this check PopulateLines
        ' would work on a disposed grid. Only NETPHONE_NewCallCompleted causes a reload, and every
        ' other event ID is ignored.
        If Me.IsDisposed Then Exit Sub
        Select Case IDEvent
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_NewCallCompleted
                Call Me.PopulateLines()
        End Select
    End Sub


    ''' <summary>
    ''' Set to True only after the first load in eh_eStartHandling; until then, changes of the row
    ''' limit do not query the database.
    ''' </summary>
    Private Loaded As Boolean = False

    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        ' The list is loaded before Loaded is set, so the first query comes from here and not from
        ' the combo box.
        Call Me.PopulateLines()
        Me.Loaded = True
    End Sub

#End Region

#Region "Events"

    Public Event event_NewCalls(ByVal CallsCount As Integer)

#End Region

#Region "Methods"

    ''' <summary>
    ''' Reloads the list without setting Loaded, so changes of the row limit still do nothing until
    ''' start handling has run.
    ''' </summary>
    Public Sub ExternalInit()
        Call Me.PopulateLines()
    End Sub

    ''' <summary>
    '''     naplni seznam hovorů tyto hovory se najdou v aplikaci
    '''     NETCOM_FV136. V grafickém uzaváru SYSTEÉM, 
    '''     sestava telefonní seznam
    ''' </summary>
    Private Sub PopulateLines()
        Dim SqlCommand As String
        Dim Adapter As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Try
            ' The limit goes through CInt before it is joined into the text, so only an integer
            ' enters the SQL. Ikona and DobaHovoru are selected as empty placeholders that the
            ' grid fills. RingStart takes RingStart when ID_Smer is 1 and DialStart otherwise.
            ' Sorting by ID descending makes TOP keep the newest calls, and the left joins keep
            ' calls that have no line, contact or user, showing '<není>' for the missing user.
            SqlCommand = "SELECT      TOP " & CInt(Me.Cbo_Mena.SelectedItem.DataValue) & " " & _
                         "           NETCOM_PhoneLines_Log.ID, " & _
                         "           NETCOM_PhoneLines_Log.CallTime , " & _
                         "           '' as Ikona , " & _
                         "           NETCOM_PhoneLines_CIS_SmerHovoru.Text as Smer , " & _
                         "           CASE WHEN ID_Smer=1 THEN NETCOM_PhoneLines_Log.RingStart ELSE NETCOM_PhoneLines_Log.DialStart END as RingStart, " & _
                         "           NETCOM_PhoneLines.Line_Name as Linka, " & _
                         "           NETCOM_PhoneLines_Log.CallerID , " & _
                         "           v_KONTAKTY_Nazev.Nazev as Volajici , " & _
                         "           '' as DobaHovoru , " & _
                         "           isnull(v_UZIVATELE_Jmeno.Uzivatel,'<není>')  as Uzivatel  " & _
                         "FROM       NETCOM_PhoneLines_Log with (nolock) " & _
                         "           LEFT JOIN NETCOM_PhoneLines with (nolock) ON NETCOM_PhoneLines_Log.ID_Line=NETCOM_PhoneLines.ID " & _
                         "           LEFT JOIN v_UZIVATELE_Jmeno with (nolock) ON NETCOM_PhoneLines_Log.ID_User=v_UZIVATELE_Jmeno.ID " & _
                         "           LEFT JOIN v_KONTAKTY_Nazev with (nolock) ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines_Log.ID_Kontakt " & _
                         "           LEFT JOIN NETCOM_PhoneLines_CIS_SmerHovoru with (nolock) ON NETCOM_PhoneLines_CIS_SmerHovoru.ID=NETCOM_PhoneLines_Log.ID_Smer " & _
                         "WHERE      NETCOM_PhoneLines_Log.ID_Vyhodnoceni=1 " & _
                         "ORDER BY   NETCOM_PhoneLines_Log.ID Desc   "

            ' A new DataSet on each call means the grid is rebound to fresh rows and never appends
            ' to the previous list.
            ds = New DataSet
            Adapter = New SqlClient.SqlDataAdapter(SqlCommand, Core.NETCore.Database.Connection)
            Adapter.Fill(ds, "Tbl")
            grd.SetDataBinding(ds, "Tbl")
            NETCore.Database.Close(Adapter)
            ' RingStart is made read-only in the bound table, while DobaHovoru stays writable so
            ' Grd_InitializeRow can store the formatted duration in it.
            ds.Tables(0).Columns("RingStart").ReadOnly = True

            ' Firing InitializeRow for every row makes Grd_InitializeRow compute DobaHovoru for
            ' the rows just loaded.
            Call Me.Grd.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)

            ' The count is the number of grid rows, so it is never more than the selected limit.
            RaiseEvent event_NewCalls(Me.Grd.Rows.Count)

        Catch ex As Exception
            ' Users of the Events interface get the error as a private event; others get a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' The report holds the current method's name and the full exception text.
                Call NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

#End Region

#Region "Grd"
    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
        With e.Layout
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            .Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            .Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            ' Columns 0 and 1 are hidden by index, which relies on ID and CallTime being the first
            ' two columns of the query.
            .Bands(0).Columns(0).Hidden = True
            .Bands(0).Columns(1).Hidden = True
            .Bands(0).Columns("Ikona").Header.Caption = ""
            .Bands(0).Columns("Smer").Header.Caption = Translator.LocalizedStringByKey("<LS:269#>")
            .Bands(0).Columns("RingStart").Header.Caption = Translator.LocalizedStringByKey("<LS:270#>")
            .Bands(0).Columns("Linka").Header.Caption = Translator.LocalizedStringByKey("<LS:271#>")
            .Bands(0).Columns("CallerID").Header.Caption = Translator.LocalizedStringByKey("<LS:272#>")
            .Bands(0).Columns("Volajici").Header.Caption = Translator.LocalizedStringByKey("<LS:273#>")
            .Bands(0).Columns("DobaHovoru").Header.Caption = Translator.LocalizedStringByKey("<LS:274#>")
            .Bands(0).Columns("Uzivatel").Header.Caption = Translator.LocalizedStringByKey("<LS:275#>")
            .Bands(0).Columns("Ikona").Format = ""
            .Bands(0).Columns("Smer").Format = ""
            .Bands(0).Columns("RingStart").Format = "dd.MM.yyyy HH:mm:ss"
            .Bands(0).Columns("Linka").Format = ""
            .Bands(0).Columns("CallerID").Format = ""
            .Bands(0).Columns("Volajici").Format = ""
            .Bands(0).Columns("DobaHovoru").Format = ""
            .Bands(0).Columns("Uzivatel").Format = ""
            ' VisiblePosition sets the display order, which differs from the column order in the
            ' query.
            .Bands(0).Columns("Ikona").Header.VisiblePosition = 1
            .Bands(0).Columns("Linka").Header.VisiblePosition = 2
            .Bands(0).Columns("Smer").Header.VisiblePosition = 3
            .Bands(0).Columns("RingStart").Header.VisiblePosition = 4
            .Bands(0).Columns("DobaHovoru").Header.VisiblePosition = 5
            .Bands(0).Columns("CallerID").Header.VisiblePosition = 6
            .Bands(0).Columns("Volajici").Header.VisiblePosition = 7
            .Bands(0).Columns("Uzivatel").Header.VisiblePosition = 8
            .Bands(0).Columns("Ikona").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Bands(0).Columns("Smer").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Bands(0).Columns("Linka").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Bands(0).Columns("RingStart").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Bands(0).Columns("DobaHovoru").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Bands(0).Columns("CallerID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Bands(0).Columns("Volajici").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Bands(0).Columns("Uzivatel").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .Bands(0).Columns("Ikona").Width = 30
            .Bands(0).Columns("Smer").Width = 70
            .Bands(0).Columns("Linka").Width = 110
            .Bands(0).Columns("RingStart").Width = 100
            .Bands(0).Columns("DobaHovoru").Width = 60
            .Bands(0).Columns("CallerID").Width = 90
            .Bands(0).Columns("Volajici").Width = 150
            .Bands(0).Columns("Uzivatel").Width = 120
            .Bands(0).Columns("Linka").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .Bands(0).Columns("Linka").CellAppearance.FontData.Name = "Arial"
            ' Every Ikona cell shows the same picture, taken from ImgCall.
            .Bands(0).Columns("Ikona").CellAppearance.Image = Me.ImgCall.Image
        End With
    End Sub
    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Grd.InitializeRow
        Try

            ' CallTime is read as a number with Val, where an empty or null value gives 0, and is
            ' used as a count of ticks of 100 nanoseconds. For example, 37,230,000,000 ticks is
            ' 3,723 seconds, which gives 1 hour, 2 minutes and 3 seconds.
            Dim Time As New TimeSpan(Val(e.Row.Cells("CallTime").Value & ""))
            ' Each part is padded to two digits, so the example becomes "01:02:03". Hours leaves
            ' out whole days, so a call of 25 hours would show "01:00:00".
            e.Row.Cells("DobaHovoru").Value = Time.Hours.ToString.PadLeft(2, "0") & ":" & Time.Minutes.ToString.PadLeft(2, "0") & ":" & Time.Seconds.ToString.PadLeft(2, "0")

        Catch
            ' A failure is reported for the one row only and does not stop the other rows from
            ' being set up.
            Call Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
        End Try
    End Sub
#End Region

#Region "UltraToolbarsManager1"

    ''' <summary>
    ''' Refresh reloads the list with the current limit, and the Seting key does nothing here.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Refresh"
                Call Me.PopulateLines()
            Case "Seting"

        End Select

        Select Case e.Tool.Key
            Case "Export"
                ' Exports the grid as it is shown now, with the Vse choice passed to the exporter.
                Call NETCore.Exporting.DataExporter.ExportGrid(Me.Grd, "", Enums.ExportVyber.Vse)
        End Select

    End Sub
#End Region

    Private Sub Cbo_Mena_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbo_Mena.ValueChanged
        ' Before the first load this handler does nothing, so the combo's first selection in the
        ' constructor runs no query.
        If Me.Loaded = True Then Call Me.PopulateLines()
    End Sub

End Class
