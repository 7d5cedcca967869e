' Stand-in for the row side of Infragistics.Win.UltraWinGrid: UltraGridRow, UltraGridCell, the row,
' cell and selection collections, and the grid's UI elements. A row wraps one item of the bound
' list; its cells read and write the item's properties (DataRowView columns, object properties).
Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>One row of a band: one item of the bound list.</summary>
    Public Class UltraGridRow
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mBand As UltraGridBand
        Private mListObject As Object
        Private ReadOnly mParentRow As UltraGridRow
        Private mCells As CellsCollection
        Private mAppearance As Appearance
        Private mRowSelectorAppearance As Appearance
        Private mCellAppearance As Appearance
        Private mChildBands As ChildBandsCollection
        Private mExpanded As Boolean
        Private mHiddenWhenGridless As Boolean
        Friend RowIndex As Integer
        Friend Unbound As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend FilteredOut As Boolean

        Friend Sub New(ByVal grid As UltraGrid, ByVal band As UltraGridBand, ByVal listObject As Object, ByVal index As Integer, ByVal parentRow As UltraGridRow)
            mGrid = grid
            mBand = band
            mListObject = listObject
            RowIndex = index
            mParentRow = parentRow
        End Sub

        Public ReadOnly Property Band As UltraGridBand
            Get
                Return mBand
            End Get
        End Property

        ''' <summary>The bound item (a DataRowView for tables and views).</summary>
        Public ReadOnly Property ListObject As Object
            Get
                Return mListObject
            End Get
        End Property

        Friend Sub SetListObject(ByVal o As Object)
            mListObject = o
        End Sub

        ''' <summary>The position of the row among its sibling rows (the list order).</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return RowIndex
            End Get
        End Property

        ''' <summary>
        ''' ListIndex returns the same number as Index here. In the real grid, ListIndex is the
        ''' item's position in the bound list, which can differ from the row's position once rows
        ''' are sorted or grouped.
        ''' </summary>
        Public ReadOnly Property ListIndex As Integer
            Get
                Return RowIndex
            End Get
        End Property

        ''' <summary>
        ''' VisibleIndex also returns the sibling position and ignores hidden and filtered-out rows.
        ''' The real grid counts only the rows that are actually shown, so two can disagree whenever
        ''' rows above are hidden or filtered.
        ''' </summary>
        Public ReadOnly Property VisibleIndex As Integer
            Get
                Return RowIndex
            End Get
        End Property

        Public ReadOnly Property ParentRow As UltraGridRow
            Get
                Return mParentRow
            End Get
        End Property

        Public ReadOnly Property ParentCollection As RowsCollection
            Get
                If mParentRow Is Nothing Then Return If(mGrid IsNot Nothing, mGrid.Rows, Nothing)
                Return mParentRow.ChildBands(0).Rows
            End Get
        End Property

        Public ReadOnly Property Cells As CellsCollection
            Get
                If mCells Is Nothing Then mCells = New CellsCollection(Me)
                Return mCells
            End Get
        End Property

        ''' <summary>
        ''' IsDataRow, IsGroupByRow and IsAddRow are fixed at True, False and False for every row in
        ''' this stub. The real UltraGridRow also models group-by rows and the template add row, so
        ''' in the library these answers differ by row kind.
        ''' </summary>
        Public ReadOnly Property IsDataRow As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property IsGroupByRow As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property IsAddRow As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property IsFilteredOut As Boolean
            Get
                Return FilteredOut
            End Get
        End Property

        Public ReadOnly Property IsActiveRow As Boolean
            Get
                Return mGrid IsNot Nothing AndAlso mGrid.ActiveRow Is Me
            End Get
        End Property

        Public ReadOnly Property DataChanged As Boolean
            Get
                Dim drv As DataRowView = TryCast(mListObject, DataRowView)
                Return drv IsNot Nothing AndAlso (drv.IsEdit OrElse drv.IsNew)
            End Get
        End Property

        Friend ReadOnly Property GridRow As DataGridViewRow
            Get
                If mGrid Is Nothing OrElse mBand Is Nothing OrElse mBand.Index <> 0 Then Return Nothing
                Return mGrid.GridRowAt(RowIndex)
            End Get
        End Property

        Friend ReadOnly Property Grid As UltraGrid
            Get
                Return mGrid
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Dim r As DataGridViewRow = GridRow
                If r IsNot Nothing Then Return r.Selected
                Return mGrid IsNot Nothing AndAlso mGrid.Selected.Rows.Contains(Me)
            End Get
            Set(ByVal value As Boolean)
                If mGrid Is Nothing Then Return
                If value Then
                    mGrid.Selected.Rows.Add(Me)
                Else
                    mGrid.Selected.Rows.Remove(Me)
                End If
            End Set
        End Property

        Public Property Hidden As Boolean
            Get
                Dim r As DataGridViewRow = GridRow
                If r IsNot Nothing Then Return Not r.Visible
                Return mHiddenWhenGridless
            End Get
            Set(ByVal value As Boolean)
                mHiddenWhenGridless = value
                Dim r As DataGridViewRow = GridRow
                If r IsNot Nothing Then mGrid.SetRowVisible(r, Not value)
            End Set
        End Property

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                InvalidateRow()
            End Set
        End Property

        Public Property CellAppearance As Appearance
            Get
                If mCellAppearance Is Nothing Then mCellAppearance = New Appearance()
                Return mCellAppearance
            End Get
            Set(ByVal value As Appearance)
                mCellAppearance = value
                InvalidateRow()
            End Set
        End Property

        Public Property RowSelectorAppearance As Appearance
            Get
                If mRowSelectorAppearance Is Nothing Then mRowSelectorAppearance = New Appearance()
                Return mRowSelectorAppearance
            End Get
            Set(ByVal value As Appearance)
                mRowSelectorAppearance = value
                InvalidateRow()
            End Set
        End Property

        Friend ReadOnly Property AppearanceIfSet As Appearance
            Get
                Return mAppearance
            End Get
        End Property

        Friend ReadOnly Property CellAppearanceIfSet As Appearance
            Get
                Return mCellAppearance
            End Get
        End Property

        Friend ReadOnly Property RowSelectorAppearanceIfSet As Appearance
            Get
                Return mRowSelectorAppearance
            End Get
        End Property

        Friend ReadOnly Property CellsIfCreated As CellsCollection
            Get
                Return mCells
            End Get
        End Property

        Public Property Height As Integer
            Get
                Dim r As DataGridViewRow = GridRow
                If r IsNot Nothing Then Return r.Height
                Return 20
            End Get
            Set(ByVal value As Integer)
                Dim r As DataGridViewRow = GridRow
                If r IsNot Nothing Then r.Height = Math.Max(value, 2)
            End Set
        End Property

        Public Property Tag As Object
        Public Property ToolTipText As String = ""
        Public Property Description As String = ""
        Public Property AutoPreviewHidden As Boolean = True
        Public Property Activation As Activation = Activation.AllowEdit
        Public Property Fixed As Boolean

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                If mExpanded = value Then Return
                mExpanded = value
                If mGrid IsNot Nothing Then mGrid.FireRowExpansion(Me, value)
            End Set
        End Property

        Public Sub ExpandAll()
            Expanded = True
            If HasChild() Then
                For Each cb As UltraGridChildBand In ChildBands
                    cb.Rows.ExpandAll(True)
                Next
            End If
        End Sub

        Public Sub CollapseAll()
            Expanded = False
        End Sub

        Public Sub ExpandAncestors()
            Dim p As UltraGridRow = mParentRow
            While p IsNot Nothing
                p.Expanded = True
                p = p.ParentRow
            End While
        End Sub

        ''' <summary>The child lists of the row (one per relation of a DataRowView's table).</summary>
        Public ReadOnly Property ChildBands As ChildBandsCollection
            Get
                If mChildBands Is Nothing Then mChildBands = New ChildBandsCollection(Me)
                Return mChildBands
            End Get
        End Property

        Public Function HasChild() As Boolean
            Return ChildBands.Count > 0 AndAlso ChildBands.HasRows()
        End Function

        ''' <summary>
        ''' The includeHidden argument is ignored, and the result is always that of HasChild(). The
        ''' real overload lets the caller choose whether hidden child rows count.
        ''' </summary>
        Public Function HasChild(ByVal includeHidden As Boolean) As Boolean
            Return HasChild()
        End Function

        Public Function HasParent() As Boolean
            Return mParentRow IsNot Nothing
        End Function

        Public Function HasNextSibling() As Boolean
            Dim rc As RowsCollection = ParentCollection
            Return rc IsNot Nothing AndAlso RowIndex < rc.Count - 1
        End Function

        Public Function HasPrevSibling() As Boolean
            Return RowIndex > 0
        End Function

        Public Function GetCellValue(ByVal column As UltraGridColumn) As Object
            Return Cells(column.Key).Value
        End Function

        Public Function GetCellValue(ByVal key As String) As Object
            Return Cells(key).Value
        End Function

        Public Function GetCellText(ByVal column As UltraGridColumn) As String
            Return Cells(column.Key).Text
        End Function

        ''' <summary>Makes the row the grid's active (current) row.</summary>
        Public Function Activate() As Boolean
            If mGrid Is Nothing Then Return False
            mGrid.ActiveRow = Me
            Return mGrid.ActiveRow Is Me
        End Function

        ''' <summary>Commits pending edits of the row into the data.</summary>
        Public Function Update() As Boolean
            Dim drv As DataRowView = TryCast(mListObject, DataRowView)
            If drv IsNot Nothing AndAlso (drv.IsEdit OrElse drv.IsNew) Then drv.EndEdit()
            ' Update gives True even when there is nothing to commit. The real UltraGridRow.Update
            ' reports whether the commit succeeded and can give False when the data source rejects
            ' it.
            Return True
        End Function

        Public Sub CancelUpdate()
            Dim drv As DataRowView = TryCast(mListObject, DataRowView)
            If drv IsNot Nothing AndAlso drv.IsEdit Then drv.CancelEdit()
        End Sub

        ''' <summary>Removes the row's item from the bound list.</summary>
        Public Function Delete() As Boolean
            Return Delete(True)
        End Function

        Public Function Delete(ByVal displayPrompt As Boolean) As Boolean
            If mGrid IsNot Nothing Then Return mGrid.DeleteRows(New UltraGridRow() {Me}, displayPrompt)
            Return False
        End Function

        Public Sub Refresh()
            Refresh(RefreshRow.RefreshDisplay)
        End Sub

        Public Sub Refresh(ByVal action As RefreshRow)
            If action = RefreshRow.FireInitializeRow OrElse action = RefreshRow.ReloadData Then
                If mGrid IsNot Nothing Then mGrid.FireInitializeRow(Me, True)
            End If
            InvalidateRow()
        End Sub

        ''' <summary>
        ''' The refreshChildBands argument is ignored, so child rows are never refreshed here. The
        ''' real overload refreshes the descendant rows when this is True.
        ''' </summary>
        Public Sub Refresh(ByVal action As RefreshRow, ByVal refreshChildBands As Boolean)
            Refresh(action)
        End Sub

        Friend Sub InvalidateRow()
            If mGrid Is Nothing Then Return
            Dim r As DataGridViewRow = GridRow
            If r IsNot Nothing AndAlso r.Index >= 0 Then mGrid.InvalidateRow(r.Index)
        End Sub

        Public Overrides Function ToString() As String
            Return "UltraGridRow " & RowIndex
        End Function
    End Class

    ''' <summary>The child lists of a row.</summary>
    Public Class ChildBandsCollection
        Implements IEnumerable
        Private ReadOnly mRow As UltraGridRow
        Private mList As List(Of UltraGridChildBand)

        Friend Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub

        Private Sub Build()
            If mList IsNot Nothing Then Return
            mList = New List(Of UltraGridChildBand)
            If mRow.Grid Is Nothing Then Return
            For Each b As UltraGridBand In mRow.Grid.DisplayLayout.Bands
                If b.ParentBandIndex = mRow.Band.Index AndAlso b.Index <> mRow.Band.Index Then mList.Add(New UltraGridChildBand(mRow, b))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Build()
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridChildBand
            Get
                Build()
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridChildBand
            Get
                Build()
                For Each cb As UltraGridChildBand In mList
                    If String.Equals(cb.Band.Key, key, StringComparison.OrdinalIgnoreCase) Then Return cb
                Next
                Throw New ArgumentException("Key not found: " & key, "key")
            End Get
        End Property

        Friend Function HasRows() As Boolean
            Build()
            For Each cb As UltraGridChildBand In mList
                If cb.Rows.Count > 0 Then Return True
            Next
            Return False
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Build()
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>The rows of a child relation under one parent row.</summary>
    Public Class UltraGridChildBand
        Private ReadOnly mParent As UltraGridRow
        Private ReadOnly mBand As UltraGridBand
        Private mRows As RowsCollection

        Friend Sub New(ByVal parent As UltraGridRow, ByVal band As UltraGridBand)
            mParent = parent
            mBand = band
        End Sub

        Public ReadOnly Property Band As UltraGridBand
            Get
                Return mBand
            End Get
        End Property

        Public ReadOnly Property ParentRow As UltraGridRow
            Get
                Return mParent
            End Get
        End Property

        Public ReadOnly Property Rows As RowsCollection
            Get
                If mRows Is Nothing Then
                    Dim list As IList = Nothing
                    Dim drv As DataRowView = TryCast(mParent.ListObject, DataRowView)
                    If drv IsNot Nothing AndAlso drv.DataView.Table.ChildRelations.Contains(mBand.Key) Then
                        list = drv.CreateChildView(mBand.Key)
                    ElseIf mParent.ListObject IsNot Nothing Then
                        Dim pd As PropertyDescriptor = TypeDescriptor.GetProperties(mParent.ListObject).Find(mBand.Key, True)
                        If pd IsNot Nothing Then list = TryCast(pd.GetValue(mParent.ListObject), IList)
                    End If
                    mRows = New RowsCollection(mParent.Grid, mBand, mParent, list)
                End If
                Return mRows
            End Get
        End Property
    End Class

    ''' <summary>The rows of one list (the grid's top rows or a parent row's children).</summary>
    Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mParentRow As UltraGridRow
        Private ReadOnly mList As IList
        Private mRows As List(Of UltraGridRow)
        Private ReadOnly mByItem As New Dictionary(Of Object, UltraGridRow)

        Friend Sub New(ByVal grid As UltraGrid, ByVal band As UltraGridBand, ByVal parentRow As UltraGridRow, ByVal list As IList)
            mGrid = grid
            mBand = band
            mParentRow = parentRow
            mList = list
        End Sub

        Friend ReadOnly Property List As IList
            Get
                Return mList
            End Get
        End Property

        Public ReadOnly Property Band As UltraGridBand
            Get
                Return mBand
            End Get
        End Property

        Public ReadOnly Property ParentRow As UltraGridRow
            Get
                Return mParentRow
            End Get
        End Property

        Private Shared Function ItemKey(ByVal o As Object) As Object
            Dim drv As DataRowView = TryCast(o, DataRowView)
            If drv IsNot Nothing Then Return drv.Row
            Return o
        End Function

        ''' <summary>Brings the row objects in line with the list (same item, same row object).
        ''' Returns the rows that are new since the last sync.</summary>
        Friend Function Sync() As List(Of UltraGridRow)
            Dim created As New List(Of UltraGridRow)
            Dim rows As New List(Of UltraGridRow)
            If mList IsNot Nothing Then
                Dim seen As New HashSet(Of Object)
                For i As Integer = 0 To mList.Count - 1
                    Dim item As Object = mList(i)
                    If item Is Nothing Then Continue For
                    Dim k As Object = ItemKey(item)
                    Dim r As UltraGridRow = Nothing
                    If k IsNot Nothing AndAlso mByItem.TryGetValue(k, r) Then
                        r.SetListObject(item)
                        r.RowIndex = rows.Count
                    Else
                        r = New UltraGridRow(mGrid, mBand, item, rows.Count, mParentRow)
                        If k IsNot Nothing Then mByItem(k) = r
                        created.Add(r)
                    End If
                    rows.Add(r)
                    If k IsNot Nothing Then seen.Add(k)
                Next
                For Each k As Object In mByItem.Keys.ToArray()
                    If Not seen.Contains(k) Then mByItem.Remove(k)
                Next
            End If
            mRows = rows
            Return created
        End Function

        Private Function Items() As List(Of UltraGridRow)
            If mGrid IsNot Nothing AndAlso mParentRow Is Nothing AndAlso mGrid.RowsDirty AndAlso mGrid.Rows Is Me Then
                mGrid.SyncRows()
                Return mRows
            End If
            If mRows Is Nothing OrElse (mList IsNot Nothing AndAlso mRows.Count <> mList.Count) Then
                Dim created As List(Of UltraGridRow) = Sync()
                If mGrid IsNot Nothing Then
                    For Each r As UltraGridRow In created
                        mGrid.FireInitializeRow(r, False)
                    Next
                End If
            End If
            Return mRows
        End Function

        Private Function CountItems() As Integer
            Dim n As Integer = 0
            For i As Integer = 0 To mList.Count - 1
                If mList(i) IsNot Nothing Then n += 1
            Next
            Return n
        End Function

        Friend Function FindByItem(ByVal item As Object) As UltraGridRow
            Items()
            Dim r As UltraGridRow = Nothing
            If item IsNot Nothing AndAlso mByItem.TryGetValue(ItemKey(item), r) Then Return r
            Return Nothing
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                Return Items()(index)
            End Get
        End Property

        Public ReadOnly Property FilteredInRowCount As Integer
            Get
                Dim n As Integer = 0
                For Each r As UltraGridRow In Items()
                    If Not r.FilteredOut Then n += 1
                Next
                Return n
            End Get
        End Property

        Public ReadOnly Property VisibleRowCount As Integer
            Get
                Dim n As Integer = 0
                For Each r As UltraGridRow In Items()
                    If Not r.FilteredOut AndAlso Not r.Hidden Then n += 1
                Next
                Return n
            End Get
        End Property

        Public Function GetFilteredInNonGroupByRows() As UltraGridRow()
            Return Items().Where(Function(r) Not r.FilteredOut).ToArray()
        End Function

        Public Function GetAllNonGroupByRows() As UltraGridRow()
            Return Items().ToArray()
        End Function

        Public Function GetRowWithListIndex(ByVal listIndex As Integer) As UltraGridRow
            Dim rows As List(Of UltraGridRow) = Items()
            If listIndex < 0 OrElse listIndex >= rows.Count Then Return Nothing
            Return rows(listIndex)
        End Function

        Public Function IndexOf(ByVal row As UltraGridRow) As Integer
            Return Items().IndexOf(row)
        End Function

        Public Function Contains(ByVal row As UltraGridRow) As Boolean
            Return Items().Contains(row)
        End Function

        ''' <summary>Adds a new item to the bound list (a new table row) and returns its row.</summary>
        Public Function Add() As UltraGridRow
            Dim bl As IBindingList = TryCast(mList, IBindingList)
            If bl Is Nothing OrElse Not bl.AllowNew Then Throw New NotSupportedException("The bound list does not take new rows.")
            Dim o As Object = bl.AddNew()
            Dim drv As DataRowView = TryCast(o, DataRowView)
            If drv IsNot Nothing Then drv.EndEdit()
            Return FindByItem(o)
        End Function

        Public Sub ExpandAll(ByVal recursive As Boolean)
            For Each r As UltraGridRow In Items()
                If recursive Then r.ExpandAll() Else r.Expanded = True
            Next
        End Sub

        ''' <summary>
        ''' The recursive argument is ignored, and each row only clears its own Expanded flag. The
        ''' real collection collapses descendant rows too when recursive is True.
        ''' </summary>
        Public Sub CollapseAll(ByVal recursive As Boolean)
            For Each r As UltraGridRow In Items()
                r.CollapseAll()
            Next
        End Sub

        Public Sub Refresh(ByVal action As RefreshRow)
            For Each r As UltraGridRow In Items()
                r.Refresh(action)
            Next
            If mGrid IsNot Nothing Then mGrid.Invalidate()
        End Sub

        ''' <summary>
        ''' The recursive argument is ignored, and only this collection's rows are refreshed. The
        ''' real overload also walks the child rows when recursive is True.
        ''' </summary>
        Public Sub Refresh(ByVal action As RefreshRow, ByVal recursive As Boolean)
            Refresh(action)
        End Sub

        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(Items().ToArray())
        End Function

        Private Function GetEnumeratorCore() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Walks a snapshot of rows.</summary>
    Public Class RowEnumerator
        Implements IEnumerator
        Private ReadOnly mRows As UltraGridRow()
        Private mPos As Integer = -1

        Friend Sub New(ByVal rows As UltraGridRow())
            mRows = rows
        End Sub

        Public ReadOnly Property Current As UltraGridRow
            Get
                Return mRows(mPos)
            End Get
        End Property

        Private ReadOnly Property CurrentCore As Object Implements IEnumerator.Current
            Get
                Return mRows(mPos)
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            mPos += 1
            Return mPos < mRows.Length
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            mPos = -1
        End Sub
    End Class

    ''' <summary>The cells of a row, by column key or position.</summary>
    Public Class CellsCollection
        Implements IEnumerable
        Private ReadOnly mRow As UltraGridRow
        Private ReadOnly mCells As New Dictionary(Of UltraGridColumn, UltraGridCell)

        Friend Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mRow.Band.Columns.Count
            End Get
        End Property

        Private Function CellOf(ByVal c As UltraGridColumn) As UltraGridCell
            Dim cell As UltraGridCell = Nothing
            If Not mCells.TryGetValue(c, cell) Then
                cell = New UltraGridCell(mRow, c)
                mCells(c) = cell
            End If
            Return cell
        End Function

        Friend Function IfCreated(ByVal c As UltraGridColumn) As UltraGridCell
            Dim cell As UltraGridCell = Nothing
            mCells.TryGetValue(c, cell)
            Return cell
        End Function

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
            Get
                Return CellOf(mRow.Band.Columns(key))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return CellOf(mRow.Band.Columns(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal column As UltraGridColumn) As UltraGridCell
            Get
                Return CellOf(column)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return mRow.Band.Columns.Exists(key)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim l As New List(Of UltraGridCell)
            For Each c As UltraGridColumn In mRow.Band.Columns
                l.Add(CellOf(c))
            Next
            Return l.GetEnumerator()
        End Function
    End Class

    ''' <summary>One cell: the value of a column in a row.</summary>
    Public Class UltraGridCell
        Private ReadOnly mRow As UltraGridRow
        Private ReadOnly mColumn As UltraGridColumn
        Private mAppearance As Appearance
        Private mHidden As Boolean
        Private mOriginalValue As Object

        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            mRow = row
            mColumn = column
            mOriginalValue = RawValue()
        End Sub

        Public ReadOnly Property Row As UltraGridRow
            Get
                Return mRow
            End Get
        End Property

        Public ReadOnly Property Column As UltraGridColumn
            Get
                Return mColumn
            End Get
        End Property

        Public ReadOnly Property Band As UltraGridBand
            Get
                Return mRow.Band
            End Get
        End Property

        Friend Function RawValue() As Object
            Dim o As Object = mRow.ListObject
            Dim drv As DataRowView = TryCast(o, DataRowView)
            If drv IsNot Nothing AndAlso drv.DataView.Table.Columns.Contains(mColumn.Key) Then
                Dim dr As DataRow = drv.Row
                If dr.RowState = DataRowState.Deleted Then Return dr(mColumn.Key, DataRowVersion.Original)
                Return drv(mColumn.Key)
            End If
            If mColumn.Descriptor IsNot Nothing AndAlso o IsNot Nothing Then
                Try
                    Return mColumn.Descriptor.GetValue(o)
                Catch ex As ArgumentException
                End Try
            End If
            If o IsNot Nothing AndAlso Not mColumn.IsUnbound Then
                Dim pd As PropertyDescriptor = TypeDescriptor.GetProperties(o).Find(mColumn.Key, True)
                If pd IsNot Nothing Then Return pd.GetValue(o)
            End If
            Dim v As Object = Nothing
            If mRow.Unbound.TryGetValue(mColumn.Key, v) Then Return v
            Return mColumn.DefaultCellValue
        End Function

        ''' <summary>The value of the cell in the data. Setting it writes the bound item (or the
        ''' grid's own store for unbound columns) and raises AfterCellUpdate.</summary>
        Public Property Value As Object
            Get
                Return RawValue()
            End Get
            Set(ByVal value As Object)
                Dim g As UltraGrid = mRow.Grid
                WriteValue(value)
                If g IsNot Nothing Then g.FireAfterCellUpdate(Me)
                mRow.InvalidateRow()
            End Set
        End Property

        Friend Sub WriteValue(ByVal value As Object)
            Dim o As Object = mRow.ListObject
            Dim drv As DataRowView = TryCast(o, DataRowView)
            If drv IsNot Nothing AndAlso drv.DataView.Table.Columns.Contains(mColumn.Key) Then
                Dim dc As DataColumn = drv.DataView.Table.Columns(mColumn.Key)
                Dim v As Object = If(value Is Nothing, DBNull.Value, value)
                If Not IsDBNull(v) AndAlso Not dc.DataType.IsInstanceOfType(v) Then
                    If TypeOf v Is String AndAlso CStr(v) = "" AndAlso dc.DataType IsNot GetType(String) Then
                        v = DBNull.Value
                    Else
                        v = Convert.ChangeType(v, dc.DataType)
                    End If
                End If
                Dim wasReadOnly As Boolean = dc.ReadOnly
                Try
                    If wasReadOnly Then dc.ReadOnly = False
                    If drv.IsEdit OrElse drv.IsNew Then
                        drv(mColumn.Key) = v
                    Else
                        drv.Row(mColumn.Key) = v
                    End If
                Finally
                    If wasReadOnly Then dc.ReadOnly = True
                End Try
                Return
            End If
            If o IsNot Nothing AndAlso Not mColumn.IsUnbound Then
                Dim pd As PropertyDescriptor = If(mColumn.Descriptor, TypeDescriptor.GetProperties(o).Find(mColumn.Key, True))
                If pd IsNot Nothing AndAlso Not pd.IsReadOnly Then
                    pd.SetValue(o, value)
                    Return
                End If
            End If
            mRow.Unbound(mColumn.Key) = value
        End Sub

        Public ReadOnly Property OriginalValue As Object
            Get
                Return mOriginalValue
            End Get
        End Property

        Public ReadOnly Property DataChanged As Boolean
            Get
                Return Not Object.Equals(mOriginalValue, RawValue())
            End Get
        End Property

        ''' <summary>The text shown for the value (value list text, Format, NullText).</summary>
        Public ReadOnly Property Text As String
            Get
                Dim g As UltraGrid = mRow.Grid
                Dim r As DataGridViewRow = mRow.GridRow
                If g IsNot Nothing AndAlso r IsNot Nothing AndAlso g.IsCurrentCellInEditMode AndAlso g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.OwningRow Is r Then
                    Dim dc As DataGridViewColumn = mColumn.GridColumn()
                    If dc IsNot Nothing AndAlso g.CurrentCell.ColumnIndex = dc.Index AndAlso g.EditingControl IsNot Nothing Then Return g.EditingControl.Text
                End If
                Return mColumn.FormatValue(RawValue())
            End Get
        End Property

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                mRow.InvalidateRow()
            End Set
        End Property

        Friend ReadOnly Property AppearanceIfSet As Appearance
            Get
                Return mAppearance
            End Get
        End Property

        Public Property Hidden As Boolean
            Get
                Return mHidden
            End Get
            Set(ByVal value As Boolean)
                mHidden = value
                mRow.InvalidateRow()
            End Set
        End Property

        Public Property Activation As Activation = Activation.AllowEdit
        Public Property Tag As Object
        Public Property ToolTipText As String = ""
        Public Property ButtonAppearance As New Appearance()
        Public Property SelectedAppearance As New Appearance()
        Public Property ActiveAppearance As New Appearance()
        Public Property Style As ColumnStyle
        Public Property ValueList As Object

        Public Property Selected As Boolean
            Get
                Dim dc As DataGridViewCell = GridCell()
                Return dc IsNot Nothing AndAlso dc.Selected
            End Get
            Set(ByVal value As Boolean)
                Dim dc As DataGridViewCell = GridCell()
                If dc IsNot Nothing Then dc.Selected = value
            End Set
        End Property

        Friend Function GridCell() As DataGridViewCell
            Dim r As DataGridViewRow = mRow.GridRow
            Dim dc As DataGridViewColumn = mColumn.GridColumn()
            If r Is Nothing OrElse dc Is Nothing Then Return Nothing
            Return r.Cells(dc.Index)
        End Function

        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Dim g As UltraGrid = mRow.Grid
                Dim dc As DataGridViewCell = GridCell()
                Return g IsNot Nothing AndAlso dc IsNot Nothing AndAlso g.IsCurrentCellInEditMode AndAlso g.CurrentCell Is dc
            End Get
        End Property

        Public ReadOnly Property IsActiveCell As Boolean
            Get
                Dim g As UltraGrid = mRow.Grid
                Return g IsNot Nothing AndAlso g.ActiveCell Is Me
            End Get
        End Property

        ''' <summary>Makes this cell the grid's current cell.</summary>
        Public Function Activate() As Boolean
            Dim g As UltraGrid = mRow.Grid
            Dim dc As DataGridViewCell = GridCell()
            If g Is Nothing OrElse dc Is Nothing OrElse Not dc.Visible Then Return False
            g.CurrentCell = dc
            Return True
        End Function

        Public Sub SelectAll()
            Dim g As UltraGrid = mRow.Grid
            If g IsNot Nothing AndAlso TypeOf g.EditingControl Is TextBoxBase Then DirectCast(g.EditingControl, TextBoxBase).SelectAll()
        End Sub

        ''' <summary>
        ''' CancelUpdate writes the value captured when this cell object was first created straight
        ''' back into the data. It does not touch an open editor or raise AfterCellUpdate, whereas
        ''' the real cell cancels its pending edit through the grid.
        ''' </summary>
        Public Sub CancelUpdate()
            WriteValue(mOriginalValue)
        End Sub

        Public Sub Refresh()
            mRow.InvalidateRow()
        End Sub

        ''' <summary>
        ''' The maskMode argument is ignored and the display text is returned. The real GetText
        ''' applies the given mask mode to masked cells, so raw or literal-only text is not
        ''' available here.
        ''' </summary>
        Public Function GetText(ByVal maskMode As Object) As String
            Return Text
        End Function

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class SelectedRowsCollection
        Implements IEnumerable
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mLoose As New List(Of UltraGridRow)

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        ''' <summary>The selected rows of band 0 in row order, then selected child rows.</summary>
        Private Function Items() As List(Of UltraGridRow)
            Dim l As New List(Of UltraGridRow)
            If mGrid.IsBound Then
                Dim gridRows As New List(Of Integer)
                For Each r As DataGridViewRow In mGrid.BaseSelectedRows()
                    If r.Index >= 0 AndAlso Not r.IsNewRow Then gridRows.Add(r.Index)
                Next
                gridRows.Sort()
                For Each i As Integer In gridRows
                    If i < mGrid.Rows.Count Then l.Add(mGrid.Rows(i))
                Next
            End If
            For Each r As UltraGridRow In mLoose
                If Not l.Contains(r) Then l.Add(r)
            Next
            Return l
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                Return Items()(index)
            End Get
        End Property

        Public Function Contains(ByVal row As UltraGridRow) As Boolean
            Return Items().Contains(row)
        End Function

        Public Sub Add(ByVal row As UltraGridRow)
            If row Is Nothing Then Return
            Dim gr As DataGridViewRow = row.GridRow
            If gr IsNot Nothing Then
                If Not gr.Selected Then gr.Selected = True
            ElseIf Not mLoose.Contains(row) Then
                mLoose.Add(row)
                mGrid.FireAfterSelectChange()
            End If
        End Sub

        Public Sub AddRange(ByVal rows As UltraGridRow())
            For Each r As UltraGridRow In rows
                Add(r)
            Next
        End Sub

        Public Sub Remove(ByVal row As UltraGridRow)
            If row Is Nothing Then Return
            Dim gr As DataGridViewRow = row.GridRow
            If gr IsNot Nothing Then
                If gr.Selected Then gr.Selected = False
            ElseIf mLoose.Remove(row) Then
                mGrid.FireAfterSelectChange()
            End If
        End Sub

        Public Sub Clear()
            mLoose.Clear()
            mGrid.ClearSelection()
        End Sub

        Friend Sub ClearLoose()
            mLoose.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items().GetEnumerator()
        End Function
    End Class

    Public Class SelectedCellsCollection
        Implements IEnumerable
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        Private Function Items() As List(Of UltraGridCell)
            Dim l As New List(Of UltraGridCell)
            For Each c As DataGridViewCell In mGrid.SelectedCells
                Dim cell As UltraGridCell = mGrid.CellFromGrid(c.RowIndex, c.ColumnIndex)
                If cell IsNot Nothing Then l.Add(cell)
            Next
            Return l
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return Items()(index)
            End Get
        End Property

        Public Sub Clear()
            mGrid.ClearSelection()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items().GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Nothing in this stub ever adds headers, so this collection stays empty and Clear has nothing
    ''' to clear. The real grid fills Selected.Columns when the user selects column headers.
    ''' </summary>
    Public Class SelectedColumnsCollection
        Implements IEnumerable
        Private ReadOnly mList As New List(Of ColumnHeader)

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ColumnHeader
            Get
                Return mList(index)
            End Get
        End Property

        Public Sub Clear()
            mList.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    ''' <summary>What is selected in a grid: rows, cells, column headers.</summary>
    Public Class Selected
        Private ReadOnly mRows As SelectedRowsCollection
        Private ReadOnly mCells As SelectedCellsCollection
        Private ReadOnly mColumns As New SelectedColumnsCollection()

        Friend Sub New(ByVal grid As UltraGrid)
            mRows = New SelectedRowsCollection(grid)
            mCells = New SelectedCellsCollection(grid)
        End Sub

        Public ReadOnly Property Rows As SelectedRowsCollection
            Get
                Return mRows
            End Get
        End Property

        Public ReadOnly Property Cells As SelectedCellsCollection
            Get
                Return mCells
            End Get
        End Property

        Public ReadOnly Property Columns As SelectedColumnsCollection
            Get
                Return mColumns
            End Get
        End Property
    End Class

    ''' <summary>The vertical scroll state of the grid's rows.</summary>
    Public Class RowScrollRegion
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        ''' <summary>The index of the first row shown.</summary>
        Public Property ScrollPosition As Integer
            Get
                Try
                    Return Math.Max(mGrid.FirstDisplayedScrollingRowIndex, 0)
                Catch ex As Exception
                    Return 0
                End Try
            End Get
            Set(ByVal value As Integer)
                Try
                    If value >= 0 AndAlso value < mGrid.RowCount Then mGrid.FirstDisplayedScrollingRowIndex = value
                Catch ex As Exception
                    ' Hidden rows or a grid without a handle refuse the position.
                End Try
            End Set
        End Property

        Public Property FirstRow As UltraGridRow
            Get
                Dim i As Integer = ScrollPosition
                If i < mGrid.Rows.Count Then Return mGrid.Rows(i)
                Return Nothing
            End Get
            Set(ByVal value As UltraGridRow)
                If value IsNot Nothing Then ScrollPosition = value.Index
            End Set
        End Property

        Public Sub ScrollRowIntoView(ByVal row As UltraGridRow)
            If row Is Nothing Then Return
            Dim first As Integer = ScrollPosition
            Dim shown As Integer = Math.Max(mGrid.DisplayedRowCount(False), 1)
            If row.Index < first OrElse row.Index >= first + shown Then ScrollPosition = Math.Max(row.Index - shown + 1, 0)
        End Sub
    End Class

    ''' <summary>The whole grid's element; LastElementEntered is the element last under the pointer.</summary>
    Public Class UltraGridUIElement
        Inherits UIElement
        Friend LastEntered As UIElement

        Friend Sub New(ByVal grid As UltraGrid)
            MyBase.New(Nothing, grid, Rectangle.Empty, grid)
        End Sub

        Public ReadOnly Property LastElementEntered As UIElement
            Get
                Return If(LastEntered, Me)
            End Get
        End Property

        Public Function ElementFromPoint(ByVal pt As Point) As UIElement
            Dim g As UltraGrid = DirectCast(Control, UltraGrid)
            Return g.ElementAt(pt)
        End Function
    End Class

    ''' <summary>The element of a data row; its context is the UltraGridRow.</summary>
    Public Class RowUIElement
        Inherits UIElement

        Public Sub New(ByVal parent As UIElement, ByVal row As UltraGridRow, ByVal rect As Rectangle, ByVal control As Control)
            MyBase.New(parent, row, rect, control)
        End Sub

        Public ReadOnly Property Row As UltraGridRow
            Get
                Return DirectCast(GetContext(GetType(UltraGridRow)), UltraGridRow)
            End Get
        End Property
    End Class

    ''' <summary>The element of one cell, inside its row's element.</summary>
    Public Class CellUIElement
        Inherits UIElement

        Public Sub New(ByVal parent As UIElement, ByVal cell As UltraGridCell, ByVal rect As Rectangle, ByVal control As Control)
            MyBase.New(parent, cell, rect, control)
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
            Get
                Return DirectCast(GetContext(GetType(UltraGridCell)), UltraGridCell)
            End Get
        End Property
    End Class

    ''' <summary>The row selector at the left of a row.</summary>
    Public Class RowSelectorUIElement
        Inherits UIElement

        Public Sub New(ByVal parent As UIElement, ByVal row As UltraGridRow, ByVal rect As Rectangle, ByVal control As Control)
            MyBase.New(parent, row, rect, control)
        End Sub
    End Class

    ''' <summary>A column header element; its context is the column.</summary>
    Public Class HeaderUIElement
        Inherits UIElement

        Public Sub New(ByVal parent As UIElement, ByVal column As UltraGridColumn, ByVal rect As Rectangle, ByVal control As Control)
            MyBase.New(parent, column, rect, control)
        End Sub
    End Class

End Namespace
