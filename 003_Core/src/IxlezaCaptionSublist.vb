''' <summary>
''' A fixed-height caption strip that combines a text search with keyboard navigation of a grid. The
''' host listens for OnSearch, which is raised by Enter, by the find or clear buttons, by any
''' toolbar tool click, or by every text edit when AutoSearch is on. The host then passes its query
''' through SQL_GetTextQry, which filters it with LIKE conditions over the checked columns using the
''' selected match mode. Up, Down, Home and End in the search box raise the Go events. The class
''' handles those events itself by moving the selection in NavigatedGrid, so NavigatedGrid must be
''' assigned before navigation has any effect.
''' </summary>
Public Class IxlezaCaptionSublist
    Public ReadOnly Property GridLayout() As ctlVzhled
        Get
            Return CtlVzhled1
        End Get
    End Property
    Private sForm As Form = Nothing
    Public Sub Init(ByVal Src As Object)
        ' A Nothing source leaves sForm unchanged. A non-form source is read through late-bound
        ' ParentForm, so it must expose that member at run time.
        If (Not Src Is Nothing) Then
            If (TypeOf (Src) Is Form) Then
                sForm = Src
            Else
                sForm = Src.ParentForm
            End If
        End If
    End Sub
    Public Property ViewGridLayout() As Boolean
        Get
            Return (Me.pnVzhled.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.pnVzhled.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Columns added through this overload start checked.
    ''' </summary>
    Public Sub AddSearchColumn(ByVal ColumnName As String, ByVal ColumnKey As String)
        AddSearchColumn(ColumnName, ColumnKey, True)
    End Sub
    Public Sub AddSearchColumn(ByVal ColumnName As String, ByVal ColumnKey As String, ByVal Checked As Boolean)
        ' The key is inserted into the generated SQL as the column name, while Value is only the
        ' text shown in the list.
        Dim Item As New Infragistics.Win.UltraWinListView.UltraListViewItem(ColumnKey)
        Item.Value = ColumnName
        Item.CheckState = IIf(Checked = True, CheckState.Checked, CheckState.Unchecked)
        ' An empty image size removes the icon area from the detail rows.
        Me.lstColumns.ViewSettingsDetails.ImageSize = Size.Empty
        Me.lstColumns.Items.Add(Item)
    End Sub
    Public Property ViewSearch() As Boolean
        Get
            Return (Me.pn_search.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.pn_search.Visible = Value
        End Set
    End Property

    Public Property ViewSearchOptions() As Boolean
        Get
            Return (Me.btnSearchOptions.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.btnSearchOptions.Visible = Value
            Me.btnSearchOptions_Separator.Visible = Value
        End Set
    End Property
    Public Property SearchText() As String
        Get
            Return (Me.txtSearch.Text)
        End Get
        Set(ByVal Value As String)
            Me.txtSearch.Text = Value
        End Set
    End Property
    Private iAutoSearch As Boolean = False
    Public Property AutoSearch() As Boolean
        Get
            Return iAutoSearch
        End Get
        Set(ByVal Value As Boolean)
            iAutoSearch = Value
        End Set
    End Property

    Public Event OnSearch()
    Private Sub txtSearch_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtSearch.EditorButtonClick

        ' A find click with an empty box does nothing. Clear always raises OnSearch so the host
        ' can reload the unfiltered data.
        If e.Button.Key = "find" And Me.txtSearch.Text.Length > 0 Then
            RaiseEvent OnSearch()
        ElseIf e.Button.Key = "clear" Then
            Me.txtSearch.Text = ""
            RaiseEvent OnSearch()
        End If
    End Sub


    Private iNavigatedGrid As Infragistics.Win.UltraWinGrid.UltraGrid = Nothing
    Public Property NavigatedGrid() As Infragistics.Win.UltraWinGrid.UltraGrid
        Get
            Return (iNavigatedGrid)
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinGrid.UltraGrid)
            iNavigatedGrid = Value
        End Set
    End Property

    Private Sub IxlezaCaption_GoFirst() Handles Me.GoFirst
        If (iNavigatedGrid Is Nothing) Then
            Return
        End If

        ' Selecting a row adds it to Selected.Rows. The activation step then makes the first
        ' selected row the active one.
        If (iNavigatedGrid.Rows.Count > 0) Then
            iNavigatedGrid.Rows(0).Selected = True
        End If
        If (iNavigatedGrid.Selected.Rows.Count > 0) Then
            iNavigatedGrid.Selected.Rows(0).Activate()
        End If
    End Sub
    Private Sub IxlezaCaption_GoLast() Handles Me.GoLast
        If (iNavigatedGrid Is Nothing) Then
            Return
        End If

        If (iNavigatedGrid.Rows.Count > 0) Then
            iNavigatedGrid.Rows(iNavigatedGrid.Rows.Count - 1).Selected = True
        End If
        If (iNavigatedGrid.Selected.Rows.Count > 0) Then
            iNavigatedGrid.Selected.Rows(0).Activate()
        End If
    End Sub
    Private Sub IxlezaCaption_GoNext() Handles Me.GoNext
        If (iNavigatedGrid Is Nothing) Then
            Return
        End If
        ' With nothing selected, Next starts at row 0. Otherwise it wraps around: with 5 rows,
        ' selected index 4 moves to row 0 and index 2 moves to row 3.
        If (iNavigatedGrid.Selected.Rows.Count = 0 And iNavigatedGrid.Rows.Count > 0) Then
            iNavigatedGrid.Rows(0).Selected = True
        ElseIf (iNavigatedGrid.Selected.Rows.Count > 0 And iNavigatedGrid.Rows.Count > 0) Then
            If (iNavigatedGrid.Selected.Rows(0).Index = iNavigatedGrid.Rows.Count - 1) Then
                iNavigatedGrid.Rows(0).Selected = True
            Else
                iNavigatedGrid.Rows(iNavigatedGrid.Selected.Rows(0).Index + 1).Selected = True
            End If
        End If
        If (iNavigatedGrid.Selected.Rows.Count > 0) Then
            iNavigatedGrid.Selected.Rows(0).Activate()
        End If
    End Sub
    Private Sub IxlezaCaption_GoPrev() Handles Me.GoPrev
        If (iNavigatedGrid Is Nothing) Then
            Return
        End If
        ' Prev also starts at row 0 when nothing is selected. From index 0 it wraps to the last
        ' row, so with 5 rows index 0 moves to row 4.
        If (iNavigatedGrid.Selected.Rows.Count = 0 And iNavigatedGrid.Rows.Count > 0) Then
            iNavigatedGrid.Rows(0).Selected = True
        ElseIf (iNavigatedGrid.Selected.Rows.Count > 0 And iNavigatedGrid.Rows.Count > 0) Then
            If (iNavigatedGrid.Selected.Rows(0).Index = 0) Then
                iNavigatedGrid.Rows(iNavigatedGrid.Rows.Count - 1).Selected = True
            Else
                iNavigatedGrid.Rows(iNavigatedGrid.Selected.Rows(0).Index - 1).Selected = True
            End If
        End If
        If (iNavigatedGrid.Selected.Rows.Count > 0) Then
            iNavigatedGrid.Selected.Rows(0).Activate()
        End If
    End Sub

    Public Event GoNext()
    Public Event GoPrev()
    Public Event GoFirst()
    Public Event GoLast()

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If (e.KeyCode = Keys.Down) Then
            ' Suppressing the key press stops the caret from moving in the text box. The key then
            ' only drives grid navigation.
            e.SuppressKeyPress = True
            RaiseEvent GoNext()
        ElseIf (e.KeyCode = Keys.Up) Then
            e.SuppressKeyPress = True
            RaiseEvent GoPrev()
        ElseIf (e.KeyCode = Keys.Home) Then
            e.SuppressKeyPress = True
            RaiseEvent GoFirst()
        ElseIf (e.KeyCode = Keys.End) Then
            e.SuppressKeyPress = True
            RaiseEvent GoLast()
        End If
    End Sub
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Character code 13 is Enter, so pressing Enter searches even when the find button is
        ' hidden.
        If (Asc(e.KeyChar) = 13) Then
            RaiseEvent OnSearch()
        End If
    End Sub
    Public Property DefaultSearchMode() As Enums.MetodaHledani
        Get
            ' The getter reads DataValue 1 to 4, while the setter selects by position 0 to 3. The
            ' option items must therefore stay in that order with those data values.
            Select Case (UltraOptionSet1.CheckedItem.DataValue)
                Case 1
                    Return (Enums.MetodaHledani.ZacatekPole)
                Case 2
                    Return (Enums.MetodaHledani.Kdekoli)
                Case 3
                    Return (Enums.MetodaHledani.KonecPole)
                Case 4
                    Return (Enums.MetodaHledani.PresnaHodnota)
            End Select

        End Get
        Set(ByVal Value As Enums.MetodaHledani)
            Select Case (Value)
                Case Enums.MetodaHledani.ZacatekPole
                    Me.UltraOptionSet1.CheckedIndex = 0
                Case Enums.MetodaHledani.Kdekoli
                    Me.UltraOptionSet1.CheckedIndex = 1
                Case Enums.MetodaHledani.KonecPole
                    Me.UltraOptionSet1.CheckedIndex = 2
                Case Enums.MetodaHledani.PresnaHodnota
                    Me.UltraOptionSet1.CheckedIndex = 3
            End Select
        End Set
    End Property
    Public Function SQL_GetTextQry(ByVal OrigQry As String) As String
        ' The query is returned unchanged when there are no columns, no checked columns, or no
        ' search text.
        If (Me.lstColumns.Items.Count < 1) Then Return (OrigQry)
        If (Me.lstColumns.CheckedItems.Count < 1) Then Return (OrigQry)
        If (Me.txtSearch.Text = "") Then Return (OrigQry)
        Dim ColQry As String = ""
        Dim LikeValue As String = ""
        ' Single quotes are doubled. LIKE wildcards are wrapped in brackets so they match
        ' literally. "[" is escaped first so the brackets added for "%" and "_" are not escaped
        ' again. For example, 50%_a'b becomes 50[%][_]a''b.
        Dim SearchValue As String = Replace(Replace(Replace(Replace(Me.txtSearch.Text, "'", "''"), "[", "[[]"), "%", "[%]"), "_", "[_]")
        ' Mode 1 matches the start, 2 matches anywhere, 3 matches the end and 4 matches the exact
        ' value. In mode 2, 50[%][_]a''b becomes %50[%][_]a''b%.
        Select Case (UltraOptionSet1.CheckedItem.DataValue)
            Case 1
                LikeValue = "" & SearchValue & "%"
            Case 2
                LikeValue = "%" & SearchValue & "%"
            Case 3
                LikeValue = "%" & SearchValue & ""
            Case 4
                LikeValue = "" & SearchValue & ""
        End Select

        Dim i As Integer

        ' Each checked column key is bracketed and the conditions are joined with OR, so a row
        ' matches if any checked column matches. Keys Name and City give [Name] like '...' OR
        ' [City] like '...'.
        For i = 0 To Me.lstColumns.CheckedItems.Count - 1
            Dim item As Infragistics.Win.UltraWinListView.UltraListViewItem = Me.lstColumns.CheckedItems(i)
            If (i = 0) Then
                ColQry = ColQry & " [" & Me.lstColumns.CheckedItems(i).Key & "] like '" & LikeValue & "'   "
            Else
                ColQry = ColQry & " OR [" & Me.lstColumns.CheckedItems(i).Key & "] like '" & LikeValue & "'   "
            End If
        Next

        ' The original query becomes the derived table DTBL, so the filter applies to its result
        ' columns whatever its own WHERE or joins contain.
        Dim RetStr As String = "SELECT * FROM (" & OrigQry & ") DTBL WHERE  " & ColQry
        Return (RetStr)
    End Function

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.SetLayout()
    End Sub
    Private Sub SetLayout()
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Every tool in the toolbar manager raises OnSearch, with no check of which tool was
        ' clicked.
        RaiseEvent OnSearch()
    End Sub

    Private Sub lstColumns_ItemCheckStateChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangingEventArgs) Handles lstColumns.ItemCheckStateChanging
        ' Cancelling the last uncheck keeps at least one column checked and shows an information
        ' message instead.
        If Me.lstColumns.CheckedItems.Count = 1 AndAlso e.NewValue = CheckState.Unchecked Then
            e.Cancel = True
            MsgBox("Nejméně jeden sloupec musí být vybrán.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub IxlezaCaptionSublist_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The height is reset to 30 on every resize, so the host layout can change only the width.
        Me.Height = 30
    End Sub

    Private Sub txtSearch_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.ValueChanged

        ' The find button is shown only for non-empty text without AutoSearch, because AutoSearch
        ' already searches on each edit. The clear button appears whenever there is text.
        If Me.txtSearch.Text.Length > 0 Then
            If Not Me.iAutoSearch Then
                Me.txtSearch.ButtonsRight("find").Visible = True
            Else
                Me.txtSearch.ButtonsRight("find").Visible = False
            End If

            Me.txtSearch.ButtonsRight("clear").Visible = True
        Else
            Me.txtSearch.ButtonsRight("clear").Visible = False
            Me.txtSearch.ButtonsRight("find").Visible = False
        End If

        ' With AutoSearch, every change raises OnSearch, including clearing the text or setting
        ' SearchText from code.
        If Me.iAutoSearch Then
            RaiseEvent OnSearch()
        End If
    End Sub
End Class
