' A user control runs a stored SQL query, loads the result into a DataTable and binds it to the
' chart chLastMonth. Toolbar tools let the user change the chart type, swap rows and columns,
' print, reload on demand and reload on a timer. The public InitChart(Qry, Type) must run first:
' it saves the query and chart type, fills the two toolbar combos and does the first load. Each
' later load, from the toolbar or from a Timer1 tick, reuses the saved iQry through the private
' InitChart. The iLoaded flag keeps value-change handling off until that setup has finished.
Imports System.Data.SqlClient

Public Class ctlChart
    ''' <summary>
    ''' Stays False while the public InitChart fills the combos, so the value-change handler returns
    ''' at once during setup.
    ''' </summary>
    Private iLoaded As Boolean = False
    ''' <summary>
    ''' The query text that every reload runs; it is empty until the public InitChart has been
    ''' called.
    ''' </summary>
    Private iQry As String = ""


    Public Sub InitChart(ByVal Qry As String, ByVal Type As Infragistics.UltraChart.Shared.Styles.ChartType)
        ' Cleared first so that value changes raised while the combos are filled and preselected
        ' do not touch the chart or the timer.
        Me.iLoaded = False

        Try
            Me.SuspendLayout()

            iQry = Qry
            Me.chLastMonth.ChartType = Type
            LoadChartTypes(Type)
            LoadAutoRefreshIntervals()
            ' Data is loaded last, after both combos exist; the private InitChart catches its own
            ' errors, so this catch mostly sees toolbar setup failures.
            InitChart()

        Catch ex As System.Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        Finally
            Me.ResumeLayout()
        End Try

        ' Set even when setup failed, so the value-change handler is live from here on.
        Me.iLoaded = True
    End Sub

    Public Overridable Property Caption() As Object
        Get
            Return Me.lblText.Text
        End Get
        Set(ByVal value As Object)
            Me.lblText.Text = value
        End Set
    End Property


    Private Sub LoadChartTypes(Selected As Integer)
        Dim t As Infragistics.Win.UltraWinToolbars.ComboBoxTool = CType(UltraToolbarsManager1.Tools("ChartType"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
        t.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)

        ' Clearing first keeps repeated calls from adding duplicate items.
        t.ValueList.ValueListItems.Clear()

        t.ValueList.ValueListItems.Add(CType(32, Infragistics.UltraChart.Shared.Styles.ChartType), CType(32, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(0, Infragistics.UltraChart.Shared.Styles.ChartType), CType(0, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(9, Infragistics.UltraChart.Shared.Styles.ChartType), CType(9, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(2, Infragistics.UltraChart.Shared.Styles.ChartType), CType(2, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(10, Infragistics.UltraChart.Shared.Styles.ChartType), CType(10, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(20, Infragistics.UltraChart.Shared.Styles.ChartType), CType(20, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(35, Infragistics.UltraChart.Shared.Styles.ChartType), CType(35, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(44, Infragistics.UltraChart.Shared.Styles.ChartType), CType(44, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(45, Infragistics.UltraChart.Shared.Styles.ChartType), CType(45, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(3, Infragistics.UltraChart.Shared.Styles.ChartType), CType(3, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(11, Infragistics.UltraChart.Shared.Styles.ChartType), CType(11, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(4, Infragistics.UltraChart.Shared.Styles.ChartType), CType(4, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(13, Infragistics.UltraChart.Shared.Styles.ChartType), CType(13, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(1, Infragistics.UltraChart.Shared.Styles.ChartType), CType(1, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)
        t.ValueList.ValueListItems.Add(CType(8, Infragistics.UltraChart.Shared.Styles.ChartType), CType(8, Infragistics.UltraChart.Shared.Styles.ChartType).ToString)


        ' Selects the first item whose value equals Selected; if none matches, the loop sets no
        ' index.
        For i As Integer = 0 To t.ValueList.ValueListItems.Count - 1
            If t.ValueList.ValueListItems(i).DataValue = Selected Then
                t.SelectedIndex = i
                Exit For
            End If
        Next

        t = Nothing
    End Sub

    Private Sub LoadAutoRefreshIntervals()
        Dim t As Infragistics.Win.UltraWinToolbars.ComboBoxTool = CType(UltraToolbarsManager1.Tools("AutoRefresh"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
        t.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)

        t.ValueList.ValueListItems.Clear()
        ' Each DataValue is a count of minutes, and -1 means no auto refresh; the value-change
        ' handler turns it into a timer interval.
        t.ValueList.ValueListItems.Add(-1, "OFF")
        t.ValueList.ValueListItems.Add(1, "1 m")
        t.ValueList.ValueListItems.Add(10, "10 m")
        t.ValueList.ValueListItems.Add(30, "30 m")
        t.ValueList.ValueListItems.Add(60, "1 H")
        t.ValueList.ValueListItems.Add(120, "2 H")
        t.ValueList.ValueListItems.Add(300, "5 H")

        ' OFF is preselected while iLoaded is False, so this selection by itself neither stops nor
        ' starts Timer1.
        t.SelectedIndex = 0

        t = Nothing
    End Sub

    Private Sub InitChart()
        System.Windows.Forms.Application.DoEvents()
        ' The DoEvents calls let the wait cursor show before the query blocks the UI thread;
        ' Finally restores the default cursor even on error.
        My.Application.ApplicationContext.MainForm.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Try

            Dim dtLastMonth As New DataTable
            Using cmdLastMonth As New SqlCommand(iQry, Core.NETCore.Database.Connection)
                ' With CloseConnection, disposing the reader also closes the shared connection.
                Using rdLastMonth As SqlDataReader = cmdLastMonth.ExecuteReader(CommandBehavior.CloseConnection)
                    dtLastMonth.Load(rdLastMonth)
                End Using
            End Using

            chLastMonth.DataSource = dtLastMonth
            chLastMonth.DataBind()
            ' Set after every bind, so a reload or timer tick brings back swapped rows and columns
            ' even if SwapCols had turned them off.
            chLastMonth.Data.SwapRowsAndColumns = True
        Catch ex As System.Exception
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbCrLf & ex.Message.ToString)
        Finally
            System.Windows.Forms.Application.DoEvents()
            My.Application.ApplicationContext.MainForm.Cursor = Cursors.Default
            System.Windows.Forms.Application.DoEvents()
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Aktualizovat"
                InitChart()
                Return
            Case "SwapCols"
                ' Flips the current swap state without reloading data.
                If Me.chLastMonth.Data.SwapRowsAndColumns = True Then
                    Me.chLastMonth.Data.SwapRowsAndColumns = False
                Else
                    Me.chLastMonth.Data.SwapRowsAndColumns = True
                End If
                Return
            Case "Tisk"
                Me.chLastMonth.PrintChart()

            Case "ShowData"


        End Select
    End Sub

    Private Sub UltraToolbarsManager1_ToolValueChanged(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles UltraToolbarsManager1.ToolValueChanged
        ' Ignores the events raised while the combos are being filled.
        If iLoaded = False Then Return

        If e.Tool.Key = "ChartType" Then
            ' Applies the chart type from the selected item's DataValue.
            Me.chLastMonth.ChartType = CType(CType(CType(e.Tool, Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedItem, Infragistics.Win.ValueListItem).DataValue, Infragistics.UltraChart.Shared.Styles.ChartType)

        ElseIf e.Tool.Key = "AutoRefresh" Then
            Dim t As Integer = CType(CType(CType(e.Tool, Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedItem, Infragistics.Win.ValueListItem).DataValue, Integer)
            If t = -1 Then
                Me.Timer1.Enabled = False
            Else
                ' Minutes to milliseconds: 10 gives 10*60*1000 = 600000 ms, and 300 gives 18000000
                ' ms, which fits in an Integer.
                Me.Timer1.Interval = t * 60 * 1000
                Me.Timer1.Enabled = True
            End If

        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        InitChart()
    End Sub
End Class
