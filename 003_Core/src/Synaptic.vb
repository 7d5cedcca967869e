' Shows the calls waiting on phone lines in a grid, with each caller ID next to the matching
' contact name. The private events handler drives refreshes: the grid loads once when handling
' starts and reloads whenever a line changes state. Each reload reads the data again and rebinds
' the grid, which then raises InitializeLayout to set captions, order and widths. Disposing the
' control also disposes the handler.
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.Service
Imports Core.Login

Public Class Synaptic

    ''' <summary>
    ''' Raises GlobalStartHandling and GlobalEventHandled for this control, and is disposed in
    ''' ThisDisposed.
    ''' </summary>
    Private WithEvents SystemEvents As New FormPrivateEventsHandler

    Private Sub eh_eEventHandled(ByVal IDEvent As NETCore.EventsWatcher.Enums.Events, ByVal ReceiveType As NETCore.EventsWatcher.Enums.EventReceiveType) Handles SystemEvents.GlobalEventHandled
        ' Events can still arrive after disposal; leaving here keeps the grid from being touched
        ' then.
        If IsDisposed Then Exit Sub

        ' Only line state changes cause a reload; every other event ID is ignored.
        Select Case IDEvent
            Case NETCore.EventsWatcher.Enums.Events.NETPHONE_LineChangeState
                PopulateLines()
        End Select
    End Sub


    Private Loaded As Boolean = False
    Private Sub eh_eStartHandling() Handles SystemEvents.GlobalStartHandling
        PopulateLines()
        ' PopulateLines catches its own errors, so this is set even when the first load failed.
        Loaded = True
    End Sub

    ''' <summary>
    ''' The LEFT JOIN keeps waiting calls with no matching contact; their Volajici cell is null.
    ''' </summary>
    Private Sub PopulateLines()
        Try
            Dim sSQL As String = "" _
                      & "SELECT      CallerID," _
                      & "            v_KONTAKTY_Nazev.Nazev as Volajici " _
                      & " FROM       NETCOM_PhoneLines_WaitingCalls" _
                      & "            LEFT JOIN v_KONTAKTY_Nazev ON v_KONTAKTY_Nazev.ID=NETCOM_PhoneLines_WaitingCalls.Current_IDKontakt "

            Dim adapter As System.Data.SqlClient.SqlDataAdapter
            ' A new DataSet each call means the grid shows only the current rows, never an
            ' accumulation.
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            adapter = New System.Data.SqlClient.SqlDataAdapter(sSQL, NETCore.Database.Connection)
            adapter.Fill(ds, "Tbl")
            NETCore.Database.Close(adapter)
            ' The member name "Tbl" must match the table name passed to Fill.
            Me.grd.SetDataBinding(ds, "Tbl")

            grd.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.ReloadData)
        Catch ex As Exception
            ' Errors never leave this method. Events-interface users get them in the event feed and
            ' everyone else gets a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodInfo.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' Columns 0 and 1 are CallerID and Volajici, in SELECT order.
        e.Layout.Bands(0).Columns(0).Hidden = False
        e.Layout.Bands(0).Columns(1).Hidden = False
        e.Layout.Bands(0).Columns("CallerID").Header.Caption = Translator.LocalizedStringByKey("<LS:315#>")
        e.Layout.Bands(0).Columns("Volajici").Header.Caption = Translator.LocalizedStringByKey("<LS:316#>")
        e.Layout.Bands(0).Columns("CallerID").Format = ""
        e.Layout.Bands(0).Columns("Volajici").Format = ""
        ' Positions 1 and 2 keep caller ID left of the name.
        e.Layout.Bands(0).Columns("CallerID").Header.VisiblePosition = 1
        e.Layout.Bands(0).Columns("Volajici").Header.VisiblePosition = 2
        e.Layout.Bands(0).Columns("CallerID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        e.Layout.Bands(0).Columns("Volajici").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
        e.Layout.Bands(0).Columns("CallerID").Width = 90
        e.Layout.Bands(0).Columns("Volajici").Width = 150
    End Sub

    Private Sub Grd_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grd.InitializeRow

    End Sub


    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    Private Sub ThisDisposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        SystemEvents.Dispose()
    End Sub
End Class
