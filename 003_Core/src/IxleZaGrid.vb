' Extends the Infragistics UltraGrid so it loads SQL query results into a reused DataSet, either
' synchronously on the UI thread or on a BackgroundWorker, as one flat table or as a parent table
' with a related child table. Every load first raises OnAsyncLoadStart, and the grid's own handler
' for it registers the named appearances. The load then saves selection and scroll position, shows
' a progress overlay, fills TABLE1 and optionally TABLE2, binds TABLE1, restores position and
' selection, and raises OnAsyncLoadEnd. As rows initialize, the row selector is colored from a
' data column matched against the RowIndicatorCondition_ values; when ApprovingAutoCheck is on,
' rows whose document field exceeds the current user's IDApproving are restyled and have their
' cells hidden. IsSuspended is shared state that mutes selection, edit and filter reactions while
' a load or a select-all runs, and an InfoPanel child control covers the grid when there are no
' rows or all are filtered out.
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.UI

Partial Public Class IxleZaGrid
    Inherits Infragistics.Win.UltraWinGrid.UltraGrid
#Region "Approving grid"
    ''' <summary>
    ''' AutoCheck against Core.CurrentConnection.mdCurrent.User.IDApproving for GridHorebank and GridControlDoc/GridCheckDoc
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ApprovingAutoCheck As Boolean = False
    ''' <summary>
    ''' Column keys that stay visible in a row CheckApproving restyles. The ID column stays visible
    ''' in any case and every other cell is hidden. Keys are matched by List.Contains, so they must
    ''' equal the column keys exactly.
    ''' </summary>
    Property ApprovingVisibleFields As New List(Of String)
    ''' <summary>
    ''' Column whose value CheckApproving compares with the current user's IDApproving. Rows without
    ''' this column, or with DBNull in it, are left untouched.
    ''' </summary>
    Property ApprovingFieldDocument As String = ""
    ''' <summary>
    ''' Column whose cell gets the DIC appearance, the one with the image, when a row is restyled.
    ''' CheckApproving also exits when this column is missing from the row.
    ''' </summary>
    Property ApprovingFieldIndicator As String = ""
    ''' <summary>
    ''' Called from InitializeRow for each row while ApprovingAutoCheck is on. Example: with
    ''' IDApproving 3, a document value of 5 gets the DR row appearance, the DIC indicator cell and
    ''' hidden unlisted cells; a value of 3 or less leaves the row as it was. This method never
    ''' unhides cells or resets appearances, so a row it has restyled keeps that look on later
    ''' calls.
    ''' </summary>
    Private Sub CheckApproving(r As UltraGridRow)
        If r.Cells.Exists(ApprovingFieldDocument) = False Then Exit Sub
        If r.Cells.Exists(ApprovingFieldIndicator) = False Then Exit Sub
        If IsDBNull(r.Cells(ApprovingFieldDocument).Value) Then Exit Sub
        ' The comparison is late bound on the cell's object value, so it depends on the column
        ' holding a value comparable with the user's IDApproving.
        If r.Cells(ApprovingFieldDocument).Value > Core.CurrentConnection.mdCurrent.User.IDApproving Then 'ak id_accepting is gt user.idapproving

            ' Both keys must already be registered in DisplayLayout.Appearances, which
            ' CreateApprovingAppearances does when a load starts.
            r.Appearance = Me.DisplayLayout.Appearances("DR")
            r.Cells(ApprovingFieldIndicator).Appearance = Me.DisplayLayout.Appearances("DIC")

            ' Hiding is per cell, not per column, so the same columns stay visible in rows that
            ' pass the check.
            For Each cell As UltraGridCell In r.Cells
                If cell.Column.Key <> "ID" AndAlso ApprovingVisibleFields.Contains(cell.Column.Key) = False Then
                    cell.Hidden = True
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Called on every load start. Appearances that already exist are kept; errors are logged in
    ''' the Events interface and shown as a message box otherwise.
    ''' </summary>
    Private Sub CreateApprovingAppearances() 'ak niekedy nema datasource a cell sa nevie kreslit
        ' Each Exists check makes repeated calls keep the appearance already registered under that
        ' key, so every load after the first adds nothing here.
        Try
            If Me.DisplayLayout.Appearances.Exists("DIC") = False Then
                Dim a As New Infragistics.Win.Appearance("DIC")
                a.Image = My.Resources.DocumentAccesDenied_16
                Me.DisplayLayout.Appearances.Add(a)
            End If
            If Me.DisplayLayout.Appearances.Exists("DR") = False Then
                Dim a2 As New Infragistics.Win.Appearance("DR")
                a2.BackColor = Color.WhiteSmoke
                a2.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a2)
            End If
        Catch ex As Exception
            ' The exception is swallowed, so the load that raised OnAsyncLoadStart carries on
            ' without these appearances.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
#End Region
#Region "RowIndicator"
    ''' <summary>
    ''' povoli row indicatory a indikovanie cez data a appearance.Load color
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property RowIndicatorEnabled As Boolean = False
    ''' <summary>
    ''' stlpec ktory obsahuje predpis pre farbu
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property RowIndicatorFieldData As String = ""

    ''' <summary>
    ''' hodnota v RowIndicatorFieldData podla ktorej sa ma riadok vybarvit
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property RowIndicatorCondition_White As Integer = -1
    ''' <summary>
    ''' Each RowIndicatorCondition_ property holds the data value that selects its color, and all
    ''' default to -1. InitializeRow tests them in a fixed order (White, Black, GrayDark, Gray,
    ''' GrayLight, then reds, blues, greens and yellows) and the first match wins. With the
    ''' defaults, a cell value of -1 therefore turns White, and if two colors get the same value the
    ''' later one is never reached.
    ''' </summary>
    Property RowIndicatorCondition_Black As Integer = -1
    Property RowIndicatorCondition_GrayLight As Integer = -1
    Property RowIndicatorCondition_Gray As Integer = -1
    Property RowIndicatorCondition_GrayDark As Integer = -1
    Property RowIndicatorCondition_Green As Integer = -1
    Property RowIndicatorCondition_GreenLight As Integer = -1
    Property RowIndicatorCondition_RedDark As Integer = -1
    Property RowIndicatorCondition_Red As Integer = -1
    Property RowIndicatorCondition_RedCrimson As Integer = -1
    Property RowIndicatorCondition_RedLight As Integer = -1
    Property RowIndicatorCondition_BlueDark As Integer = -1
    Property RowIndicatorCondition_Blue As Integer = -1
    Property RowIndicatorCondition_BlueLight As Integer = -1
    Property RowIndicatorCondition_YelowDark As Integer = -1
    Property RowIndicatorCondition_Yelow As Integer = -1
    Property RowIndicatorCondition_YelowLight As Integer = -1
    ''' <summary>
    ''' Member names serve as the appearance keys built in CreateRowIndicatorAppearances and looked
    ''' up in InitializeRow. In this class the numeric values are never compared with data. A member
    ''' without an explicit value takes the previous one plus one, so Black is 1, GrayDark 7 and
    ''' GreenLight 11.
    ''' </summary>
    Public Enum RowIndicatorColor As Integer
        White = 0
        Black
        GrayLight = 5
        Gray = 6
        GrayDark
        Green = 10
        GreenLight
        RedDark = 50
        Red = 55
        RedCrimson = 56
        RedLight = 59
        BlueDark = 60
        Blue = 65
        BlueLight = 69
        YelowDark = 80
        Yelow = 85
        YelowLight = 89
    End Enum
    ''' <summary>
    ''' Registers one solid appearance per RowIndicatorColor member. Border and back color are equal
    ''' and there is no gradient, so the narrow row selector shows a flat strip. Existing keys are
    ''' kept, so an appearance registered under the same name before the first load replaces the
    ''' default color.
    ''' </summary>
    Private Sub CreateRowIndicatorAppearances()

        Try
            ' The key is the enum member name as ToString returns it, the same string
            ' InitializeRow looks up.
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.White.ToString) = False Then
                Dim a1 As New Infragistics.Win.Appearance(RowIndicatorColor.White.ToString)
                a1.BorderColor = Color.White
                a1.BackColor = Color.White
                a1.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a1)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Black.ToString) = False Then
                Dim a2 As New Infragistics.Win.Appearance(RowIndicatorColor.Black.ToString)
                a2.BorderColor = Color.Black
                a2.BackColor = Color.Black
                a2.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a2)
            End If

            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.GrayDark.ToString) = False Then
                Dim a1 As New Infragistics.Win.Appearance(RowIndicatorColor.GrayDark.ToString)
                a1.BorderColor = Color.DarkGray
                a1.BackColor = Color.DarkGray
                a1.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a1)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Gray.ToString) = False Then
                Dim a1 As New Infragistics.Win.Appearance(RowIndicatorColor.Gray.ToString)
                a1.BorderColor = Color.Gray
                a1.BackColor = Color.Gray
                a1.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a1)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.GrayLight.ToString) = False Then
                Dim a1 As New Infragistics.Win.Appearance(RowIndicatorColor.GrayLight.ToString)
                a1.BorderColor = Color.Silver
                a1.BackColor = Color.Silver
                a1.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a1)
            End If

            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.BlueDark.ToString) = False Then
                Dim a13 As New Infragistics.Win.Appearance(RowIndicatorColor.BlueDark.ToString)
                a13.BorderColor = Color.DarkBlue
                a13.BackColor = Color.DarkBlue
                a13.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a13)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Blue.ToString) = False Then
                Dim a14 As New Infragistics.Win.Appearance(RowIndicatorColor.Blue.ToString)
                a14.BorderColor = Color.RoyalBlue
                a14.BackColor = Color.RoyalBlue
                a14.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a14)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.BlueLight.ToString) = False Then
                Dim a15 As New Infragistics.Win.Appearance(RowIndicatorColor.BlueLight.ToString)
                a15.BorderColor = Color.Cyan
                a15.BackColor = Color.Cyan
                a15.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a15)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.RedDark.ToString) = False Then
                Dim a16 As New Infragistics.Win.Appearance(RowIndicatorColor.RedDark.ToString)
                a16.BorderColor = Color.DarkRed
                a16.BackColor = Color.DarkRed
                a16.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a16)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Red.ToString) = False Then
                Dim a17 As New Infragistics.Win.Appearance(RowIndicatorColor.Red.ToString)
                a17.BorderColor = Color.Red
                a17.BackColor = Color.Red
                a17.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a17)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.RedCrimson.ToString) = False Then
                Dim a177 As New Infragistics.Win.Appearance(RowIndicatorColor.RedCrimson.ToString)
                a177.BorderColor = Color.Crimson
                a177.BackColor = Color.Crimson
                a177.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a177)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.RedLight.ToString) = False Then
                Dim a171 As New Infragistics.Win.Appearance(RowIndicatorColor.RedLight.ToString)
                a171.BorderColor = Color.IndianRed
                a171.BackColor = Color.IndianRed
                a171.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a171)
            End If


            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Green.ToString) = False Then
                Dim a2 As New Infragistics.Win.Appearance(RowIndicatorColor.Green.ToString)
                a2.BorderColor = Color.LimeGreen
                a2.BackColor = Color.LimeGreen
                a2.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a2)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.GreenLight.ToString) = False Then
                Dim a3 As New Infragistics.Win.Appearance(RowIndicatorColor.GreenLight.ToString)
                a3.BorderColor = Color.SpringGreen
                a3.BackColor = Color.SpringGreen
                a3.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a3)
            End If

            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.YelowDark.ToString) = False Then
                Dim a18 As New Infragistics.Win.Appearance(RowIndicatorColor.YelowDark.ToString)
                a18.BorderColor = Color.Goldenrod
                a18.BackColor = Color.Goldenrod
                a18.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a18)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Yelow.ToString) = False Then
                Dim a19 As New Infragistics.Win.Appearance(RowIndicatorColor.Yelow.ToString)
                a19.BorderColor = Color.Gold
                a19.BackColor = Color.Gold
                a19.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a19)
            End If
            If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.YelowLight.ToString) = False Then
                Dim a20 As New Infragistics.Win.Appearance(RowIndicatorColor.YelowLight.ToString)
                a20.BorderColor = Color.Khaki
                a20.BackColor = Color.Khaki
                a20.BackGradientStyle = GradientStyle.None
                Me.DisplayLayout.Appearances.Add(a20)
            End If
        Catch ex As Exception
            ' Swallowed like in CreateApprovingAppearances. InitializeRow checks Exists before
            ' each lookup, so missing keys just leave row selectors uncolored.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

#End Region
#Region "Progress"
    ''' <summary>
    ''' Chooses which overlay ShowProgress and HideProgress drive: GridProgress, docked to fill the
    ''' grid, or GridProgressMini, docked at the bottom (see the constructor). Change it only
    ''' between loads, because HideProgress hides whichever one is selected at the time it runs.
    ''' </summary>
    Property ProgressIndicator As ProgressIndicatorType = ProgressIndicatorType._Default
    Public Enum ProgressIndicatorType
        _Default = 1
        _Mini
    End Enum
    ''' <summary>
    ''' if true then load selection if possible
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property HoldSelection As Boolean = True
#End Region
    ''' <summary>
    ''' Raised by both the synchronous and the asynchronous loads. Start comes before any grid state
    ''' changes, and End comes from the Finally blocks of LoadDataInternal and RunWorkerCompleted,
    ''' so it fires on failure as well.
    ''' </summary>
    Public Event OnAsyncLoadStart()
    Public Event OnAsyncLoadEnd()
    ''' <summary>
    ''' Raised right after OnAsyncLoadStart on every load, so handlers can register their own
    ''' appearances before rows are initialized.
    ''' </summary>
    Public Event OnAppearanceCreate()
    ''' <summary>
    ''' Event raised when data finished loading. allow extra data load in BW thread
    ''' </summary>
    ''' <param name="d"></param>
    ''' <remarks></remarks>
    Public Event OnAsyncDataLoaded(ByRef d As System.Data.DataSet)
    ''' <summary>
    ''' GridLoader runs GridLoader_DoWork, and its completed handler binds on the UI thread. The
    ''' IsBusy checks in LoadDataAsync allow only one load at a time.
    ''' </summary>
    Private WithEvents GridLoader As New BackgroundWorker
    Private WithEvents GridProgress As New IxlezaGridProgress
    Private WithEvents GridProgressMini As New IxlezaGridProgressMini
    ''' <summary>
    ''' Reused across loads: each load clears and resets this DataSet instead of creating a new one,
    ''' so anything holding a reference to it sees the new tables after the load.
    ''' </summary>
    Public WithEvents iDataSet As System.Data.DataSet
    ''' <summary>
    ''' Adapters are created lazily on the first load and then kept. Their SelectCommand is replaced
    ''' on each load, and GridProgress_OnCancelClick cancels through it.
    ''' </summary>
    Public Property iAdapter1 As SqlDataAdapter
    Public Property iAdapter2 As SqlDataAdapter
    ''' <summary>
    ''' The query text and join columns are overwritten by every LoadData and LoadDataAsync call. An
    ''' empty iQryLevel2 means a single flat table with no relation.
    ''' </summary>
    Public Property iQryLevel1 As String = ""
    Public Property iQryLevel2 As String = ""
    Public Property iParentColumn As String = ""
    Public Property iChildColumn As String = ""
    ''' <summary>
    ''' Overwritten by the DataReadOnly argument of every load. When true, every filled column of
    ''' both tables is marked ReadOnly.
    ''' </summary>
    Public Property SetDataReadOnly As Boolean = True
    ''' <summary>
    ''' query timeout in seconds
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CommandTimeout As Integer = 600000
    ''' <summary>
    ''' AllowCancel is False from LoadData and True from LoadDataAsync. Application.DoEvents lets
    ''' the overlay paint before a synchronous load blocks the UI thread inside Fill.
    ''' </summary>
    Private Sub ShowProgress(AllowCancel As Boolean)
        'ak si pridem ze uz sa zobrazuje search info tak ju schovam
        InfoPanel.Hide()
        Select Case ProgressIndicator
            Case ProgressIndicatorType._Default
                GridProgress.Show()
                GridProgress.BringToFront()
                GridProgress.StartIndicator(AllowCancel)
                Application.DoEvents()
            Case ProgressIndicatorType._Mini
                GridProgressMini.Show()
                GridProgressMini.BringToFront()
                GridProgressMini.StartIndicator(AllowCancel)
                Application.DoEvents()
        End Select
    End Sub
    ''' <summary>
    ''' Re-enables the cancel button that GridProgress_OnCancelClick disables, so the next load
    ''' starts with a working button.
    ''' </summary>
    Private Sub HideProgress()
        Select Case ProgressIndicator
            Case ProgressIndicatorType._Default
                GridProgress.Visible = False
                GridProgress.btnCancel.Enabled = True
                GridProgress.StopIndicator()
            Case ProgressIndicatorType._Mini
                GridProgressMini.Visible = False
                GridProgressMini.StopIndicator()
        End Select
    End Sub
    ''' <summary>
    ''' Scroll position taken before a load and restored after binding only when the new row count
    ''' reaches it. For example, a saved position of 40 with 30 rows loaded leaves the grid at its
    ''' default position.
    ''' </summary>
    Private iScrollPosition As Integer = 0

    ''' <summary>
    ''' Runs only when something is selected, which also guarantees that Rows(0) exists. It skips
    ''' grids whose first row is not a data row, such as grouped grids whose top-level rows are
    ''' group-by rows, because indexes would then point at groups. The list is cleared first and any
    ''' error is swallowed, so a failure leaves fewer indexes to restore.
    ''' </summary>
    Private Sub SaveSelection()
        Try
            iSelection.Clear()
            If Me.Selected.Rows.Count > 0 AndAlso Me.Rows(0).IsDataRow Then
                For Each r As UltraGridRow In Me.Selected.Rows
                    iSelection.Add(r.Index)
                Next
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Top-level row indexes kept between SaveSelection and LoadSelection.
    ''' </summary>
    Private iSelection As New List(Of Integer)
    ''' <summary>
    ''' Does nothing while IsSuspended is true. Indexes beyond the new row count are skipped: with
    ''' saved indexes 2 and 7 and five rows after the reload, only row 2 is selected again.
    ''' </summary>
    Private Sub LoadSelection()
        Try
            If Me.IsSuspended = False AndAlso iSelection.Count > 0 Then
                For Each i As Integer In iSelection
                    If (Me.Rows.Count - 1) >= i Then
                        Me.Rows(i).Selected = True
                    End If
                Next
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' synchronous data load. Use for fast queries
    ''' </summary>
    ''' <param name="Qry">query</param>
    ''' <param name="DataReadOnly">true for read only data</param>
    ''' <remarks></remarks>
    Public Sub LoadData(Qry As String, DataReadOnly As Boolean)
        ' Runs entirely on the UI thread: the query blocks until Fill returns, and the overlay
        ' shows no cancel button. The BeginUpdate here is balanced by EndUpdate in
        ' LoadDataInternal's Finally.
        Try
            RaiseEvent OnAsyncLoadStart()
            RaiseEvent OnAppearanceCreate()
            If HoldSelection Then SaveSelection()
            Me.SetDataReadOnly = DataReadOnly
            iQryLevel1 = Qry
            ' Clearing the second query and the join columns makes LoadDataInternal build a single
            ' table and skip the relation.
            iQryLevel2 = ""
            iParentColumn = ""
            iChildColumn = ""
            'ak let si ma pozicii kam zascrolloval a ked sa loadne tak sa vrati na pozicie
            iScrollPosition = Me.ActiveRowScrollRegion.ScrollPosition
            ShowProgress(False)
            Me.BeginUpdate()
            LoadDataInternal()
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs after binding, so the info panel reflects the new row count and filter state.
            ResetInfoPanel()
        End Try
    End Sub
    ''' <summary>
    ''' synchronous data load. Use fast queries
    ''' </summary>
    ''' <param name="Qry1">parent query</param>
    ''' <param name="Qry2">child query</param>
    ''' <param name="ParentColumn">parent query column for join</param>
    ''' <param name="ChildColumn">child query column for join</param>
    ''' <param name="DataReadOnly">true for readonly data</param>
    ''' <remarks></remarks>
    Public Sub LoadData(Qry1 As String, Qry2 As String, ParentColumn As String, ChildColumn As String, DataReadOnly As Boolean)
        ' Same sequence as the single-query overload, but TABLE2 is also filled and related to
        ' TABLE1 through ParentColumn and ChildColumn. These must name columns of the respective
        ' query results.
        Try
            RaiseEvent OnAsyncLoadStart()
            RaiseEvent OnAppearanceCreate()
            If HoldSelection Then SaveSelection()
            Me.SetDataReadOnly = DataReadOnly
            iQryLevel1 = Qry1
            iQryLevel2 = Qry2
            iParentColumn = ParentColumn
            iChildColumn = ChildColumn
            'ak let si ma pozicii kam zascrolloval a ked sa loadne tak sa vrati na pozicie
            iScrollPosition = Me.ActiveRowScrollRegion.ScrollPosition
            ShowProgress(False)
            Me.BeginUpdate()
            LoadDataInternal()
        Catch ex As Exception
            Throw ex
        Finally
            ResetInfoPanel()
        End Try
    End Sub
    ''' <summary>
    ''' Shared body of both LoadData overloads. It expects ShowProgress and BeginUpdate to have run
    ''' and undoes both in Finally, so callers must not call EndUpdate themselves. The grid is
    ''' unbound before the dataset is cleared, so tables are removed while nothing is bound to them.
    ''' </summary>
    Private Sub LoadDataInternal()
        ' Both SelectCommands use this one connection.
        Dim c As SqlConnection = Core.NETCore.Database.Connection
        Try
            If iDataSet Is Nothing Then
                iDataSet = New System.Data.DataSet()
            Else
                Me.DataSource = Nothing
                iDataSet.BeginInit()
                Me.ClearData()
            End If
            If iAdapter1 Is Nothing Then
                iAdapter1 = New SqlDataAdapter()
            End If
            ' A second adapter exists only after a two-table load has happened. Later single-table
            ' loads keep it and still pass it to Database.Close in Finally.
            If iAdapter2 Is Nothing And iQryLevel2.Length > 0 Then
                iAdapter2 = New SqlDataAdapter()
            End If
            ' With AcceptChangesDuringFill off, the filled rows keep the Added row state instead
            ' of becoming Unchanged.
            iAdapter1.AcceptChangesDuringFill = False

            'TABLE1
            iAdapter1.SelectCommand = New SqlCommand(iQryLevel1, c)
            iAdapter1.SelectCommand.CommandTimeout = Me.CommandTimeout
            ' Fill builds TABLE1's schema from the query result, because ClearData has reset any
            ' earlier tables.
            iAdapter1.Fill(iDataSet, "TABLE1")
            If SetDataReadOnly Then
                For Each dc As System.Data.DataColumn In iDataSet.Tables("TABLE1").Columns
                    dc.ReadOnly = True
                Next
            End If

            If iQryLevel2.Length > 0 Then
                iAdapter2.AcceptChangesDuringFill = False
                iAdapter2.SelectCommand = New SqlCommand(iQryLevel2, c)
                iAdapter2.SelectCommand.CommandTimeout = Me.CommandTimeout
                iAdapter2.Fill(iDataSet, "TABLE2")
                ' The relation turns TABLE2 into a child band under TABLE1 once bound.
                ' iParentColumn and iChildColumn must exist in their tables; otherwise the error
                ' ends up in the catch below.
                iDataSet.Relations.Add(iDataSet.Tables("TABLE1").Columns(iParentColumn), iDataSet.Tables("TABLE2").Columns(iChildColumn))
                If SetDataReadOnly Then
                    For Each dc As System.Data.DataColumn In iDataSet.Tables("TABLE2").Columns
                        dc.ReadOnly = True
                    Next
                End If
            End If
            iDataSet.EndInit()
            ' LoadOnDemand is set before binding so that rows are created as they are needed
            ' rather than all at once.
            Me.DisplayLayout.LoadStyle = LoadStyle.LoadOnDemand
            ' Binding triggers InitializeLayout and InitializeRow, which use the appearances
            ' registered when the load started.
            Me.SetDataBinding(iDataSet, "TABLE1")
            If Me.Rows.Count >= iScrollPosition Then Me.ActiveRowScrollRegion.ScrollPosition = iScrollPosition
            'rollback
            If HoldSelection Then LoadSelection()
        Catch ex As Exception
            ' Balances the BeginInit above when the dataset was reused.
            If iDataSet IsNot Nothing Then iDataSet.EndInit()
            'ak je chyba zapisu do databazy tak zastavit loading
            If (Err.Number = 5 And Err.LastDllError = 0) = False Then
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString())
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Else
                Throw
            End If
        Finally
            ' Runs on success and failure alike: EndUpdate balances LoadData's BeginUpdate, both
            ' adapters go to Database.Close, and OnAsyncLoadEnd fires before the overlay hides.
            Me.EndUpdate()
            If Not iAdapter1 Is Nothing Then Core.NETCore.Database.Close(iAdapter1)
            If Not iAdapter2 Is Nothing Then Core.NETCore.Database.Close(iAdapter2)
            RaiseEvent OnAsyncLoadEnd()
            HideProgress()
        End Try
    End Sub
    ''' <summary>
    ''' Cancellation path for the async load. CancelAsync sets CancellationPending, and the
    ''' SqlCommand.Cancel calls make the running Fill throw inside GridLoader_DoWork. There the
    ''' pending flag suppresses the error message, and e.Cancel stops RunWorkerCompleted from
    ''' binding. The button stays disabled until HideProgress, and any error here, such as an
    ''' adapter without a SelectCommand yet, is ignored.
    ''' </summary>
    Private Sub GridProgress_OnCancelClick() Handles GridProgress.OnCancelClick
        Try
            GridProgress.btnCancel.Enabled = False
            GridLoader.CancelAsync()
            If Not iAdapter1 Is Nothing Then iAdapter1.SelectCommand.Cancel()
            If Not iAdapter2 Is Nothing Then iAdapter2.SelectCommand.Cancel()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Asynchronous load. Use for heavy queries
    ''' </summary>
    ''' <param name="Qry">query</param>
    ''' <param name="DataReadOnly">true for readonly data</param>
    ''' <remarks></remarks>
    Public Sub LoadDataAsync(Qry As String, DataReadOnly As Boolean)
        ' Returns at once when a load is already running, so a second call is dropped rather than
        ' queued. IsSuspended is set first, so selection and filter events raised while the grid
        ' is cleared and rebuilt are not passed on; RunWorkerCompleted sets it back.
        Try
            If GridLoader.IsBusy Then Exit Sub
            IsSuspended = True
            RaiseEvent OnAsyncLoadStart()
            RaiseEvent OnAppearanceCreate()
            If HoldSelection Then SaveSelection()
            Me.SetDataReadOnly = DataReadOnly
            iQryLevel1 = Qry
            iQryLevel2 = ""
            iParentColumn = ""
            iChildColumn = ""
            'ak let si ma pozicii kam zascrolloval a ked sa loadne tak sa vrati na pozicie
            iScrollPosition = Me.ActiveRowScrollRegion.ScrollPosition
            If GridLoader.IsBusy = False Then
                ShowProgress(True)
                Me.BeginUpdate()
                ' Unbinding before RunWorkerAsync keeps the grid off iDataSet while the worker
                ' clears and refills it.
                Me.DataSource = Nothing
                ' Without this flag, CancelAsync from the cancel button would throw instead of
                ' requesting cancellation.
                Me.GridLoader.WorkerSupportsCancellation = True
                Me.GridLoader.RunWorkerAsync()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Asynchronous load. Use for heavy queries
    ''' </summary>
    ''' <param name="Qry1">parent query</param>
    ''' <param name="Qry2">child query</param>
    ''' <param name="ParentColumn">parent query column for join</param>
    ''' <param name="ChildColumn">child query column for join</param>
    ''' <param name="DataReadOnly">true for readonly data</param>
    ''' <remarks></remarks>
    Public Sub LoadDataAsync(Qry1 As String, Qry2 As String, ParentColumn As String, ChildColumn As String, DataReadOnly As Boolean)
        ' Same steps as the single-query overload, plus a TABLE2 query and join columns for
        ' GridLoader_DoWork.
        Try
            If GridLoader.IsBusy Then Exit Sub
            IsSuspended = True
            RaiseEvent OnAsyncLoadStart()
            RaiseEvent OnAppearanceCreate()
            Me.SetDataReadOnly = DataReadOnly
            If HoldSelection Then SaveSelection()
            iQryLevel1 = Qry1
            iQryLevel2 = Qry2
            iParentColumn = ParentColumn
            iChildColumn = ChildColumn
            'ak let si ma pozicii kam zascrolloval a ked sa loadne tak sa vrati na pozicie
            iScrollPosition = Me.ActiveRowScrollRegion.ScrollPosition
            If GridLoader.IsBusy = False Then
                ShowProgress(True)
                Me.BeginUpdate()
                Me.DataSource = Nothing
                Me.GridLoader.WorkerSupportsCancellation = True
                Me.GridLoader.RunWorkerAsync()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Removes the rows, the relations and the tables, so the next load builds its schemas again.
    ''' Relations must be dropped so the next hierarchical load can add its relation again.
    ''' </summary>
    Public Sub ClearData()
        If iDataSet IsNot Nothing Then
            iDataSet.Clear()
            iDataSet.Relations.Clear()
            iDataSet.Reset()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It fills iDataSet, which LoadDataAsync unbinds from the grid
    ''' before starting the worker. RunWorkerCompleted then
    ''' binds only when this method did not set e.Cancel.
    ''' </summary>
    Private Sub GridLoader_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles GridLoader.DoWork
        ' Mirrors LoadDataInternal, except that it leaves binding, scroll and selection to
        ' RunWorkerCompleted and raises OnAsyncDataLoaded.
        Dim c As SqlConnection = Core.NETCore.Database.Connection
        Try
            If iDataSet Is Nothing Then
                iDataSet = New System.Data.DataSet
            Else
                ' BeginInit is only called on a reused dataset. ClearData then drops its rows,
                ' relations and tables on the worker thread, which is why LoadDataAsync unbound
                ' the grid first.
                iDataSet.BeginInit()
                'ak vytvoril data
                Me.ClearData()
            End If
            If iAdapter1 Is Nothing Then
                iAdapter1 = New SqlDataAdapter()
            End If
            If iAdapter2 Is Nothing And iQryLevel2.Length > 0 Then
                iAdapter2 = New SqlDataAdapter()
            End If
            iAdapter1.AcceptChangesDuringFill = False

            'TABLE1
            iAdapter1.SelectCommand = New SqlCommand(iQryLevel1, c)
            iAdapter1.SelectCommand.CommandTimeout = Me.CommandTimeout
            iAdapter1.Fill(iDataSet, "TABLE1")
            If SetDataReadOnly Then
                For Each dc As System.Data.DataColumn In iDataSet.Tables("TABLE1").Columns
                    dc.ReadOnly = True
                Next
            End If
            'TABLE2
            If iQryLevel2.Length > 0 Then
                iAdapter2.AcceptChangesDuringFill = False
                iAdapter2.SelectCommand = New SqlCommand(iQryLevel2, c)
                iAdapter2.SelectCommand.CommandTimeout = Me.CommandTimeout
                iAdapter2.Fill(iDataSet, "TABLE2")
                iDataSet.Relations.Add(iDataSet.Tables("TABLE1").Columns(iParentColumn), iDataSet.Tables("TABLE2").Columns(iChildColumn))
                If SetDataReadOnly Then
                    For Each dc As System.Data.DataColumn In iDataSet.Tables("TABLE2").Columns
                        dc.ReadOnly = True
                    Next
                End If
            End If
            iDataSet.EndInit()
            ' Handlers run here on the worker thread, after EndInit and before binding.
            RaiseEvent OnAsyncDataLoaded(iDataSet)
        Catch ex As Exception
            ' An error while cancellation is pending comes from the cancelled commands, so no
            ' message is shown then. In either case e.Cancel makes RunWorkerCompleted skip
            ' binding, and the grid stays empty.
            If GridLoader.CancellationPending = False Then MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            e.Cancel = True
        Finally
            If Not iAdapter1 Is Nothing Then Core.NETCore.Database.Close(iAdapter1)
            If Not iAdapter2 Is Nothing Then Core.NETCore.Database.Close(iAdapter2)
            ' ResetInfoPanel runs only when this code is already on the control's thread. From the
            ' worker it is skipped, and RunWorkerCompleted calls it instead.
            If Not Me.InvokeRequired Then ResetInfoPanel()
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker raises this on the thread that started it, here the UI thread, so binding
    ''' and control updates happen here.
    ''' </summary>
    Private Sub GridLoader_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles GridLoader.RunWorkerCompleted
        Try
            If e.Cancelled = False Then
                Me.DisplayLayout.LoadStyle = LoadStyle.LoadOnDemand
                Me.SetDataBinding(iDataSet, "TABLE1")
                If Me.Rows.Count >= iScrollPosition Then Me.ActiveRowScrollRegion.ScrollPosition = iScrollPosition
                'PRIDANE kvoli rollbacku
                If HoldSelection Then LoadSelection()
            End If
        Catch ex As Exception
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            ' This Finally runs whether the load succeeded, failed or was cancelled, and it undoes
            ' ShowProgress, BeginUpdate and IsSuspended from LoadDataAsync. After a cancel the
            ' grid stays unbound, so ResetInfoPanel finds no rows and shows the panel without the
            ' clear-filters button.
            ResetInfoPanel()
            Me.EndUpdate()
            IsSuspended = False
            RaiseEvent OnAsyncLoadEnd()
            HideProgress()
        End Try
    End Sub
    ''' <summary>
    ''' Overlay that ResetInfoPanel shows for an empty or fully filtered grid. Its buttons come back
    ''' through InfoPanel_OnAddClick and InfoPanel_OnClearFilters.
    ''' </summary>
    Private WithEvents InfoPanel As New IxleZaGridInfo
    ''' <summary>
    ''' Child controls are added in the order info panel, full progress, mini progress. Each
    ''' progress overlay is brought to front, so it covers the info panel if both are visible, and
    ''' ShowProgress also hides the info panel explicitly.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.StyleSetName = "gridstyle1"
        Me.DrawFilter = New NETCore.UI.DrawFilters.NoFocusRect
        Me.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.DisplayLayout.Override.RowSizing = RowSizing.AutoFixed
        Me.DisplayLayout.Override.CellPadding = 1
        Me.DisplayLayout.Override.CellSpacing = 0
        Me.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default

        Me.Controls.Add(InfoPanel)
        InfoPanel.Dock = DockStyle.Fill
        InfoPanel.Visible = False

        Me.Controls.Add(GridProgress)
        GridProgress.Dock = DockStyle.Fill
        GridProgress.Visible = False
        GridProgress.BringToFront()

        Me.Controls.Add(GridProgressMini)
        GridProgressMini.Dock = DockStyle.Bottom
        GridProgressMini.Visible = False
        GridProgressMini.BringToFront()

        ' Runs once with nothing bound, so a new grid starts with the info panel showing.
        ResetInfoPanel()
    End Sub
    Protected Overrides ReadOnly Property ControlForGridDisplay As System.Windows.Forms.Control
        Get
            Return Me
        End Get
    End Property
    ''' <summary>
    ''' OnEdit comes from a double click on a row or from Enter with a selection, OnDelete from the
    ''' Delete key, and OnAddClick from the info panel's add button.
    ''' </summary>
    Public Event OnEdit()
    Public Event OnSelectionChange()
    Public Event OnDelete()
    Public Event OnClearFilters()
    Public Event OnAddClick()
    ''' <summary>
    ''' Set by LoadDataAsync until RunWorkerCompleted, and by Ctrl+A in KeyDown. While it is true,
    ''' OnSelectionChange, OnEdit, the filter-driven ResetInfoPanel and LoadSelection are skipped.
    ''' It is public, so a caller that sets it must also clear it.
    ''' </summary>
    Public Property IsSuspended As Boolean = False
#Region "Events Implementations"
    ''' <summary>
    ''' Refreshes the info panel, so filtering out every row shows the clear-filters button. It is
    ''' skipped during an async load, and RunWorkerCompleted refreshes the panel anyway.
    ''' </summary>
    Private Sub IxleZaGrid_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles Me.AfterRowFilterChanged
        If IsSuspended = False Then
            ResetInfoPanel()
        End If
    End Sub
    Private Sub IxleZaGrid_AfterSelectChange(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles Me.AfterSelectChange
        If IsSuspended = False Then
            RaiseEvent OnSelectionChange()
        End If
    End Sub
    ''' <summary>
    ''' Re-entry guard shared by DoubleClick and Enter. It is set while OnEdit handlers run, so a
    ''' handler that pumps messages cannot trigger a nested OnEdit from the same grid. The Finally
    ''' blocks clear it even if a handler throws.
    ''' </summary>
    Dim IsEditRaise As Boolean = False
    ''' <summary>
    ''' Raises OnEdit only when the double click landed on a row, found as the last entered element
    ''' or as that element's RowUIElement ancestor. A double click with no row ancestor does
    ''' nothing.
    ''' </summary>
    Private Sub IxleZaGrid_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Me.DoubleClick
        Try
            If IsEditRaise Then Exit Sub
            Dim g As UltraGrid = DirectCast(sender, UltraGrid)
            Dim lastElement As UIElement = g.DisplayLayout.UIElement.LastElementEntered
            Dim rowUI As RowUIElement
            If TypeOf lastElement Is RowUIElement Then
                rowUI = CType(lastElement, RowUIElement)
            Else
                rowUI = DirectCast(lastElement.GetAncestor(GetType(RowUIElement)), RowUIElement)
                If rowUI Is Nothing Then Exit Sub
            End If
            IsEditRaise = True
            If IsSuspended = False Then RaiseEvent OnEdit()
        Catch ex As Exception
            Throw ex
        Finally
            IsEditRaise = False
        End Try
    End Sub
    ''' <summary>
    ''' Enter (character 13) raises OnEdit only when at least one row is selected, whereas a double
    ''' click instead needs the pointer over a row.
    ''' </summary>
    Private Sub IxleZaGrid_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsEditRaise Then Exit Sub
            If Me.Selected.Rows.Count > 0 Then
                Try
                    IsEditRaise = True
                    If IsSuspended = False Then RaiseEvent OnEdit()
                Catch ex As Exception
                    Throw ex
                Finally
                    IsEditRaise = False
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Delete is passed on as OnDelete even during a load, since this check ignores IsSuspended,
    ''' and SuppressKeyPress means no KeyPress follows for it. OnSelectionChange is raised here and
    ''' again on KeyUp, so one keystroke can raise it several times and handlers must tolerate
    ''' repeats.
    ''' </summary>
    Private Sub IxleZaGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Delete Then
            e.SuppressKeyPress = True
            RaiseEvent OnDelete()

        End If
        If IsSuspended = False Then
            RaiseEvent OnSelectionChange()
        End If

        ' Selects every top-level row inside BeginUpdate with IsSuspended set, so the per-row
        ' selection changes do not each raise OnSelectionChange. A single event is raised after
        ' IsSuspended is cleared.
        If e.Control Then
            If e.KeyCode = Keys.A Then
                IsSuspended = True
                Me.SuspendLayout()
                Me.BeginUpdate()
                For Each r As UltraGridRow In Me.Rows
                    r.Selected = True
                Next
                Me.EndUpdate()
                Me.ResumeLayout()
                IsSuspended = False
                RaiseEvent OnSelectionChange()
            End If
        Else
            If IsSuspended = False Then RaiseEvent OnSelectionChange()
        End If

    End Sub
    Private Sub IxleZaGrid_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If IsSuspended = False Then RaiseEvent OnSelectionChange()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Like DoubleClick, raises OnSelectionChange only when the pointer is over a row. Exceptions,
    ''' for example when no element has been entered, are ignored.
    ''' </summary>
    Private Sub IxleZaGrid_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim g As UltraGrid = DirectCast(sender, UltraGrid)
            Dim lastElement As UIElement = g.DisplayLayout.UIElement.LastElementEntered
            Dim rowUI As RowUIElement
            If TypeOf lastElement Is RowUIElement Then
                rowUI = CType(lastElement, RowUIElement)
            Else
                rowUI = DirectCast(lastElement.GetAncestor(GetType(RowUIElement)), RowUIElement)
                If rowUI Is Nothing Then Exit Sub
            End If
            If IsSuspended = False Then RaiseEvent OnSelectionChange()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same row test as MouseDown, so a click on a row raises OnSelectionChange on both
    ''' press and release.
    ''' </summary>
    Private Sub IxleZaGrid_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Try
            Dim g As UltraGrid = DirectCast(sender, UltraGrid)
            Dim lastElement As UIElement = g.DisplayLayout.UIElement.LastElementEntered
            Dim rowUI As RowUIElement
            If TypeOf lastElement Is RowUIElement Then
                rowUI = CType(lastElement, RowUIElement)
            Else
                rowUI = DirectCast(lastElement.GetAncestor(GetType(RowUIElement)), RowUIElement)
                If rowUI Is Nothing Then Exit Sub
            End If
            If IsSuspended = False Then RaiseEvent OnSelectionChange()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fires when data is bound, so these settings are applied again after every load and replace
    ''' values set on the same properties before binding.
    ''' </summary>
    Private Sub IxleZaGrid_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Me.InitializeLayout

        Dim layout As Infragistics.Win.UltraWinGrid.UltraGridLayout = e.Layout
        layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        ' Row selectors appear only when row indicators are on and a data column is named. They
        ' then act as a borderless strip 5 wide that InitializeRow colors per row.
        If RowIndicatorEnabled And RowIndicatorFieldData.Length > 0 Then
            layout.Override.RowSelectors = DefaultableBoolean.True
            layout.Override.BorderStyleRowSelector = UIElementBorderStyle.None
            layout.Override.RowSelectorWidth = 5
        Else
            layout.Override.RowSelectors = DefaultableBoolean.False
        End If
        ' Clicking any cell selects the whole row, and Extended allows multi-row selection, which
        ' SelectedIDs and SaveSelection read.
        layout.Override.CellClickAction = CellClickAction.RowSelect
        layout.Override.SelectTypeRow = SelectType.Extended
        layout.Override.AllowRowFiltering = DefaultableBoolean.True
        layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        layout.Override.AllowRowLayoutCellSizing = RowLayoutSizing.None
        layout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        layout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Horizontal
        layout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        layout.Override.BorderStyleSummaryFooter = UIElementBorderStyle.None
        layout.Override.BorderStyleSummaryFooterCaption = UIElementBorderStyle.None
        layout.Override.BorderStyleSummaryValue = UIElementBorderStyle.Dotted
        layout.Override.GroupBySummaryDisplayStyle = Infragistics.Win.UltraWinGrid.GroupBySummaryDisplayStyle.SummaryCells
        layout.Override.GroupBySummaryValueAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        layout.Override.GroupBySummaryValueAppearance.ForeColor = Color.White
        layout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

        layout.Override.AllowDelete = DefaultableBoolean.False
        ' With AppearancesOnly and AllRowsInBand, filtering marks rows by appearance instead of
        ' removing them, and ResetInfoPanel reads FilteredInRowCount to detect when none match.
        layout.Override.RowFilterAction = RowFilterAction.AppearancesOnly
        layout.Override.RowFilterMode = RowFilterMode.AllRowsInBand

        layout.Override.FilterComparisonType = FilterComparisonType.CaseInsensitive
        layout.Override.FilterComparisonStyle = FilterComparisonStyle.CaseSensitive
        layout.Override.FilterOperandStyle = FilterOperandStyle.UseColumnEditor
        ' New filter operands default to Contains and are evaluated as each value changes.
        layout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
        layout.Override.FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange

        layout.Override.NullText = ""
        layout.Bands(0).IndentationGroupByRow = 25
        layout.Bands(0).ColHeaderLines = 2
        e.Layout.MaxColScrollRegions = 1
        ' With one row scroll region allowed, ActiveRowScrollRegion, used for saving and restoring
        ' scroll position, is that single region.
        e.Layout.MaxRowScrollRegions = 1
        e.Layout.UseFixedHeaders = True
        e.Layout.Override.FixedHeaderIndicator = FixedHeaderIndicator.Button
        layout = Nothing
        ' Refreshes the info panel for the newly bound rows.
        ResetInfoPanel()
    End Sub
    ''' <summary>
    ''' Reads the ID cell of the first row in the Selected collection through Val, so DBNull or an
    ''' empty value gives 0 and text such as "12abc" gives 12. -1 means nothing is selected or the
    ''' row has no ID column.
    ''' </summary>
    ReadOnly Property SelectedID As Integer
        Get
            If Me.Selected.Rows.Count > 0 Then
                If Me.Selected.Rows(0).Cells.Exists("ID") Then
                    Return Val(Me.Selected.Rows(0).Cells("ID").Value & "")
                Else
                    Return -1
                End If
            Else
                Return -1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same rules as SelectedID, but for any column key.
    ''' </summary>
    ReadOnly Property SelectedID(ByVal IDField As String) As Integer
        Get
            If Me.Selected.Rows.Count > 0 Then
                If Me.Selected.Rows(0).Cells.Exists(IDField) Then
                    Return Val(Me.Selected.Rows(0).Cells(IDField).Value & "")
                Else
                    Return -1
                End If
            Else
                Return -1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Shorthand for SelectedIDs("ID").
    ''' </summary>
    ReadOnly Property SelectedIDs As List(Of Integer)
        Get
            Return SelectedIDs("ID")
        End Get
    End Property
    ''' <summary>
    ''' Collects the distinct values of IDField over all selected rows in the order of the Selected
    ''' collection; a value seen twice is kept once. Each value is converted to Integer implicitly
    ''' when added.
    ''' </summary>
    ReadOnly Property SelectedIDs(ByVal IDField As String) As List(Of Integer)
        Get
            Dim ret As New List(Of Integer)
            For Each r As UltraGridRow In Me.Selected.Rows
                If Not ret.Contains(r.Cells(IDField).Value) Then
                    ret.Add(r.Cells(IDField).Value)
                End If
            Next
            Return ret
        End Get
    End Property
    ''' <summary>
    ''' NoItemsLabel, ViewAddButton and AddButtonText pass straight through to the info panel.
    ''' </summary>
    Property NoItemsLabel() As String
        Get
            Return InfoPanel.NoItemsLabel
        End Get
        Set(ByVal value As String)
            InfoPanel.NoItemsLabel = value
        End Set
    End Property
    ''' <summary>
    ''' Three outcomes. With no top-level rows, the panel shows without the clear-filters button.
    ''' With rows but a FilteredInRowCount of 0, it shows with the button. Otherwise it hides. Any
    ''' error is swallowed and leaves the panel as it was.
    ''' </summary>
    Public Sub ResetInfoPanel()
        If InfoPanel IsNot Nothing Then
            Try
                If Me.Rows.Count = 0 Then
                    InfoPanel.Visible = True
                    InfoPanel.ViewClearFiltersButton = False
                Else
                    If Me.Rows.FilteredInRowCount = 0 Then
                        InfoPanel.Visible = True
                        InfoPanel.ViewClearFiltersButton = True
                    Else
                        InfoPanel.Visible = False
                    End If
                End If
            Catch
            End Try
        End If
    End Sub
    Private Sub InfoPanel_OnAddClick() Handles InfoPanel.OnAddClick
        RaiseEvent OnAddClick()
    End Sub
    ''' <summary>
    ''' Clears filters on band 0 only, then refreshes the panel. Before anything has been bound
    ''' there are no bands, and the button then does nothing.
    ''' </summary>
    Private Sub InfoPanel_OnClearFilters() Handles InfoPanel.OnClearFilters
        If Me.DisplayLayout.Bands.Count > 0 Then
            Me.DisplayLayout.Bands(0).ColumnFilters.ClearAllFilters()
            ResetInfoPanel()
        End If
    End Sub
    Property ViewAddButton() As Boolean
        Get
            Return InfoPanel.ViewAddButton
        End Get
        Set(ByVal value As Boolean)
            InfoPanel.ViewAddButton = value
        End Set
    End Property
    Property AddButtonText() As String
        Get
            Return InfoPanel.AddButtonText
        End Get
        Set(ByVal value As String)
            InfoPanel.AddButtonText = value
        End Set
    End Property
    Private Sub IxleZaGrid_FilterRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.FilterRowEventArgs) Handles Me.FilterRow
    End Sub

    ''' <summary>
    ''' Keeps the info panel covering the whole grid from its top-left corner.
    ''' </summary>
    Private Sub IxleZaGrid_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        InfoPanel.Location = New Point(0, 0)
        InfoPanel.Size = Me.Size
    End Sub
    ''' <summary>
    ''' Releases the loaded rows, relations and tables when the grid is disposed.
    ''' </summary>
    Private Sub IxleZaGrid_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ClearData()
    End Sub

    ''' <summary>
    ''' Runs for each row as it is initialized. The cell goes through Val(value &amp; ""), so DBNull
    ''' and empty become 0 and "55" becomes 55; with RowIndicatorCondition_Red set to 55, that row
    ''' gets the Red selector appearance. Rows whose band lacks the column are skipped, and the
    ''' approving check afterwards runs independently of the indicator settings.
    ''' </summary>
    Private Sub IxleZaGrid_InitializeRow(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles Me.InitializeRow
        If RowIndicatorFieldData.Length > 0 And RowIndicatorEnabled AndAlso e.Row.Band.Columns.Exists(RowIndicatorFieldData) Then
            If Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_White Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.White.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.White.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_Black Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Black.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.Black.ToString)

            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_GrayDark Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.GrayDark.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.GrayDark.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_Gray Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Gray.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.Gray.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_GrayLight Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.GrayLight.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.GrayLight.ToString)

            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_RedDark Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.RedDark.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.RedDark.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_Red Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Red.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.Red.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_RedCrimson Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.RedCrimson.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.RedCrimson.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_RedLight Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.RedLight.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.RedLight.ToString)

            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_BlueDark Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.BlueDark.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.BlueDark.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_Blue Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Blue.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.Blue.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_BlueLight Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.BlueLight.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.BlueLight.ToString)

            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_Green Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Green.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.Green.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_GreenLight Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.GreenLight.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.GreenLight.ToString)

            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_YelowDark Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.YelowDark.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.YelowDark.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_Yelow Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.Yelow.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.Yelow.ToString)
            ElseIf Val(e.Row.Cells(RowIndicatorFieldData).Value & "") = RowIndicatorCondition_YelowLight Then
                If Me.DisplayLayout.Appearances.Exists(RowIndicatorColor.YelowLight.ToString) Then e.Row.RowSelectorAppearance = Me.DisplayLayout.Appearances(RowIndicatorColor.YelowLight.ToString)
            End If
        End If

        If ApprovingAutoCheck Then CheckApproving(e.Row)
    End Sub

    ''' <summary>
    ''' The grid handles its own start event, so both appearance sets exist before SetDataBinding
    ''' initializes rows. Outside handlers of OnAsyncLoadStart run alongside this one.
    ''' </summary>
    Private Sub IxleZaGrid_OnAsyncLoadStart() Handles Me.OnAsyncLoadStart
        CreateRowIndicatorAppearances()
        CreateApprovingAppearances()
    End Sub
#End Region


End Class
