' Stand-in for Infragistics.Win.UltraWinGrid.UltraGrid: a
' DataGridView that binds to DataSource/DataMember (DataTable, DataSet + member, DataView, lists),
' shows band 0's rows with the layout's column settings, and raises the Infragistics events
' (InitializeLayout, InitializeRow, AfterSelectChange, DoubleClickRow, ClickCellButton, ...).
' Child bands: the rows of an expanded row are shown beneath it (indented, with the child band's
' columns) by a nested read-only DataGridView per child band (ChildBandView, ChildBandHost).
Imports System.Drawing

Namespace Infragistics.Win.UltraWinGrid

#Region "Event arguments"
    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Private ReadOnly mLayout As UltraGridLayout
        Public Sub New(ByVal layout As UltraGridLayout)
            mLayout = layout
        End Sub
        Public ReadOnly Property Layout As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow
        Private ReadOnly mReInitialize As Boolean
        Public Sub New(ByVal row As UltraGridRow, ByVal reInitialize As Boolean)
            mRow = row
            mReInitialize = reInitialize
        End Sub
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
        Public ReadOnly Property ReInitialize As Boolean
            Get
                Return mReInitialize
            End Get
        End Property
    End Class

    Public Class InitializeGroupByRowEventArgs
        Inherits EventArgs
        Public Property Row As UltraGridGroupByRow
        Public Property ReInitialize As Boolean
    End Class

    ''' <summary>A group-by row (the grid stand-in sorts instead of grouping; none are created).</summary>
    Public Class UltraGridGroupByRow
        Inherits UltraGridRow
        Friend Sub New(ByVal grid As UltraGrid, ByVal band As UltraGridBand)
            MyBase.New(grid, band, Nothing, -1, Nothing)
        End Sub
        Public Property Value As Object
        Public Property Column As UltraGridColumn
    End Class

    Public Class AfterSelectChangeEventArgs
        Inherits EventArgs
        Private ReadOnly mType As Type
        Public Sub New(ByVal type As Type)
            mType = type
        End Sub
        Public ReadOnly Property Type As Type
            Get
                Return mType
            End Get
        End Property
    End Class

    Public Class RowEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow
        Public Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow
        Private ReadOnly mRowArea As Object
        Public Sub New(ByVal row As UltraGridRow, ByVal rowArea As Object)
            mRow = row
            mRowArea = rowArea
        End Sub
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
        Public ReadOnly Property RowArea As Object
            Get
                Return mRowArea
            End Get
        End Property
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Private ReadOnly mCell As UltraGridCell
        Public Sub New(ByVal cell As UltraGridCell)
            mCell = cell
        End Sub
        Public ReadOnly Property Cell As UltraGridCell
            Get
                Return mCell
            End Get
        End Property
    End Class

    Public Class AfterRowFilterChangedEventArgs
        Inherits EventArgs
        Public Property Column As UltraGridColumn
        Public Property NewColumnFilter As ColumnFilter
    End Class

    Public Class FilterRowEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow
        Public Sub New(ByVal row As UltraGridRow, ByVal rowFilteredOut As Boolean)
            mRow = row
            Me.RowFilteredOut = rowFilteredOut
        End Sub
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
        Public Property RowFilteredOut As Boolean
    End Class

    Public Delegate Sub InitializeLayoutEventHandler(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs)
    Public Delegate Sub InitializeRowEventHandler(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
    Public Delegate Sub AfterSelectChangeEventHandler(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs)
#End Region

    ''' <summary>
    ''' The grid. Band 0 of the bound data is shown by the DataGridView underneath; the layout's
    ''' columns map onto the DataGridView's columns by key.
    ''' </summary>
    Public Class UltraGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mSelected As Selected
        Private ReadOnly mScrollRegion As RowScrollRegion
        Private ReadOnly mMainElement As UltraGridUIElement
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mRows As RowsCollection
        Private mList As IList
        Private mBindingList As IBindingList
        Private mSource As BindingSource
        Private mDirty As Boolean
        Private mSyncPosted As Boolean
        Private mFiltersDirty As Boolean
        Private mUpdateDepth As Integer
        Private mInInitRow As Integer
        Private mBinding As Boolean
        Private mLastActiveRow As UltraGridRow
        Private mApplyingOrder As Boolean
        Private mMerging As Boolean
        Private mOldBands As Dictionary(Of String, UltraGridBand)
        Private mInitializing As Boolean
        Private mBindAtEndInit As Boolean
        Private ReadOnly mChildHost As ChildBandHost
        Private mActiveChildRow As UltraGridRow
        Private mActiveChildCell As UltraGridCell
        Private mChildSelecting As Boolean
        Private mChildLayoutPosted As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            ResetHorizontalScroll()
            If mBindAtEndInit AndAlso Not mInitializing Then EndInit()
        End Sub

        ''' <summary>Mono's DataGridView, binding (again when its handle is made), scrolls to the current
        ''' cell by the cell's column index, which leaves the grid scrolled sideways past its first
        ''' columns; a fresh binding starts at the left.</summary>
        Private Sub ResetHorizontalScroll()
            If HorizontalScrollBar.Value = 0 Then Return
            HorizontalScrollBar.Value = 0
            OnResize(EventArgs.Empty) ' the DataGridView takes the scroll bar's value here
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
            ' The designer's data source is bound once the grid is made (UltraGrid binds lazily), so a
            ' source the code sets before then (in the form's constructor) is the first one bound.
            If mBindAtEndInit AndAlso IsHandleCreated Then
                mBindAtEndInit = False
                SetDataBinding(mDataSource, mDataMember)
            End If
        End Sub

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return mInitializing
            End Get
        End Property
        Private Shared ReadOnly IsMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        Public Event InitializeLayout As InitializeLayoutEventHandler
        Public Event InitializeRow As InitializeRowEventHandler
        ''' <summary>
        ''' Declared but never raised in this stub, where UltraGrid raises it for each group-by row
        ''' it builds.
        ''' </summary>
        Public Event InitializeGroupByRow(ByVal sender As Object, ByVal e As InitializeGroupByRowEventArgs)
        Public Event AfterSelectChange As AfterSelectChangeEventHandler
        Public Event DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        Public Event ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event CellChange(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event AfterRowUpdate(ByVal sender As Object, ByVal e As RowEventArgs)
        Public Event AfterRowFilterChanged(ByVal sender As Object, ByVal e As AfterRowFilterChangedEventArgs)
        Public Event FilterRow(ByVal sender As Object, ByVal e As FilterRowEventArgs)
        Public Event AfterRowExpanded(ByVal sender As Object, ByVal e As RowEventArgs)
        Public Event AfterRowCollapsed(ByVal sender As Object, ByVal e As RowEventArgs)

        Public Sub New()
            mLayout = New UltraGridLayout(Me)
            mSelected = New Selected(Me)
            mScrollRegion = New RowScrollRegion(Me)
            mMainElement = New UltraGridUIElement(Me)
            mChildHost = New ChildBandHost(Me, Me, Function() If(IsBound, Rows, Nothing))
            AutoGenerateColumns = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = True
            BackgroundColor = SystemColors.Window
        End Sub

#Region "Properties"
        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property

        Public ReadOnly Property Selected As Selected
            Get
                Return mSelected
            End Get
        End Property

        ''' <summary>The top-level rows (band 0) in the order shown.</summary>
        Public Shadows ReadOnly Property Rows As RowsCollection
            Get
                If mRows Is Nothing Then
                    Dim b As UltraGridBand = If(mLayout.Bands.Count > 0, mLayout.Bands(0), Nothing)
                    mRows = New RowsCollection(Me, b, Nothing, Nothing)
                End If
                Return mRows
            End Get
        End Property

        Friend ReadOnly Property IsBound As Boolean
            Get
                Return mList IsNot Nothing
            End Get
        End Property

        Public Shadows Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                SetDataBinding(value, mDataMember)
            End Set
        End Property

        Public Shadows Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                SetDataBinding(mDataSource, value)
            End Set
        End Property

        Public ReadOnly Property ActiveRowScrollRegion As RowScrollRegion
            Get
                Return mScrollRegion
            End Get
        End Property

        Friend ReadOnly Property MainUIElement As UltraGridUIElement
            Get
                Return mMainElement
            End Get
        End Property

        ''' <summary>The row holding the current cell (Nothing when there is none).</summary>
        Public Property ActiveRow As UltraGridRow
            Get
                If mActiveChildRow IsNot Nothing Then Return mActiveChildRow
                Dim cc As DataGridViewCell = CurrentCell
                If cc Is Nothing OrElse cc.RowIndex < 0 OrElse Not IsBound Then Return Nothing
                If cc.RowIndex >= Rows.Count Then Return Nothing
                Return Rows(cc.RowIndex)
            End Get
            Set(ByVal value As UltraGridRow)
                If value IsNot Nothing AndAlso value.ParentRow IsNot Nothing Then
                    ' A child band's row: its parent rows open and the row's own view takes it.
                    value.ExpandAncestors()
                    mChildHost.Layout()
                    mChildHost.ActivateRow(value)
                    Return
                End If
                mActiveChildRow = Nothing
                mActiveChildCell = Nothing
                If value Is Nothing Then
                    Try
                        CurrentCell = Nothing
                    Catch ex As InvalidOperationException
                    End Try
                    Return
                End If
                Dim r As DataGridViewRow = value.GridRow
                If r Is Nothing Then Return
                Dim col As Integer = FirstVisibleColumnIndex(If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, -1))
                If col < 0 Then Return
                If Not r.Visible Then Return
                CurrentCell = r.Cells(col)
            End Set
        End Property

        Public Property ActiveCell As UltraGridCell
            Get
                If mActiveChildRow IsNot Nothing Then Return mActiveChildCell
                Dim cc As DataGridViewCell = CurrentCell
                If cc Is Nothing Then Return Nothing
                Return CellFromGrid(cc.RowIndex, cc.ColumnIndex)
            End Get
            Set(ByVal value As UltraGridCell)
                If value Is Nothing Then
                    CurrentCell = Nothing
                Else
                    value.Activate()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Read only for check box cells in OnCurrentCellDirtyStateChanged; other edits reach the
        ''' data when the DataGridView commits them, so a mode such as OnUpdate, which in UltraGrid
        ''' holds changes back until UpdateData, has no effect here.
        ''' </summary>
        Public Property UpdateMode As UpdateMode
        ''' <summary>
        ''' StyleSetName, StyleLibraryName and UseAppStyling are only stored, and no application
        ''' style reaches the DataGridView, unlike UltraGrid, which takes its look from the loaded
        ''' style library.
        ''' </summary>
        Public Property StyleSetName As String = ""
        Public Property StyleLibraryName As String = ""
        Public Property UseAppStyling As Boolean = True
        Public Property UseOSThemes As DefaultableBoolean
        Public Property UseFlatMode As DefaultableBoolean
        ''' <summary>
        ''' Consulted only in OnRowPrePaint, for the focus phase of a row selector element, whereas
        ''' UltraGrid asks it about every element and draw phase it returns.
        ''' </summary>
        Public Property DrawFilter As IUIElementDrawFilter
        ''' <summary>
        ''' Never called here, so no UI element can be added or changed through it, unlike
        ''' UltraGrid, which consults it as it builds its elements.
        ''' </summary>
        Public Property CreationFilter As Object
        Public Property TextRenderingMode As TextRenderingMode
        ''' <summary>
        ''' Only stored: the DataGridView follows its BindingSource's position whatever this says,
        ''' unlike UltraGrid, where False keeps the active row apart from the currency manager.
        ''' </summary>
        Public Property SyncWithCurrencyManager As Boolean = True
        ''' <summary>
        ''' Only stored: no cell here takes an image from it, where UltraGrid draws appearance
        ''' images from it by index or key.
        ''' </summary>
        Public Property ImageList As ImageList
        Public Property Caption As String = ""
        Public Property SupportThemes As Boolean = True
        Public Property UpdateOnEnd As Boolean
        Public Property ExitEditModeOnLeave As Boolean = True

        ''' <summary>Leaving the grid ends the edit in progress unless ExitEditModeOnLeave is off.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If ExitEditModeOnLeave AndAlso IsCurrentCellInEditMode Then EndEdit()
            MyBase.OnLeave(e)
        End Sub

        ''' <summary>Binds the grid again to its data source (after the data changed shape).</summary>
        Public Sub DataBind()
            SetDataBinding(mDataSource, mDataMember)
        End Sub

        Friend Sub FireRowExpansion(ByVal row As UltraGridRow, ByVal expanded As Boolean)
            ' Only the After events exist here; UltraGrid first raises BeforeRowExpanded or
            ' BeforeRowCollapsed, whose handlers can cancel the change.
            If expanded Then RaiseEvent AfterRowExpanded(Me, New RowEventArgs(row)) Else RaiseEvent AfterRowCollapsed(Me, New RowEventArgs(row))
            mChildHost.Layout()
        End Sub

        ''' <summary>A row of a child band was clicked in its view: it becomes the active and the
        ''' only selected row (cell = the clicked cell, the active cell).</summary>
        Friend Sub ActivateChildRow(ByVal row As UltraGridRow, ByVal cell As UltraGridCell)
            mChildSelecting = True
            Try
                mActiveChildRow = row
                mActiveChildCell = cell
                ClearSelection()
                mSelected.Rows.ClearLoose()
                mSelected.Rows.Add(row)
            Finally
                mChildSelecting = False
            End Try
        End Sub

        ''' <summary>A click or a key on the top rows takes the activation back from the child rows.</summary>
        Private Sub LeaveChildRows()
            If mChildSelecting OrElse mActiveChildRow Is Nothing Then Return
            mActiveChildRow = Nothing
            mActiveChildCell = Nothing
            mSelected.Rows.ClearLoose()
            mChildHost.SyncSelection()
        End Sub

        ''' <summary>A child band's column changed: the child views are made again once, after
        ''' the current message (the code sets many columns in a row).</summary>
        Friend Sub ChildBandsChanged()
            If mChildLayoutPosted OrElse Not IsHandleCreated OrElse InvokeRequired Then Return
            mChildLayoutPosted = True
            BeginInvoke(New MethodInvoker(Sub()
                                              mChildLayoutPosted = False
                                              mChildHost.Layout()
                                          End Sub))
        End Sub

        Friend Sub FireDoubleClickRow(ByVal row As UltraGridRow)
            RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(row, Nothing))
        End Sub

        ''' <summary>A double click in a child band's view is a double click on the grid.</summary>
        Friend Sub FireDoubleClick(ByVal e As EventArgs)
            OnDoubleClick(e)
        End Sub

        Protected Overrides Sub OnCellMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
            LeaveChildRows()
            MyBase.OnCellMouseDown(e)
        End Sub

        ''' <summary>A click on a row's open/close box opens or closes its child rows.</summary>
        Protected Overrides Sub OnCellMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.Button = MouseButtons.Left Then mChildHost.ToggleAt(e.RowIndex, e.ColumnIndex, e.Location)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            If Not mBinding Then LeaveChildRows()
            MyBase.OnCurrentCellChanged(e)
        End Sub

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If Not e.Handled AndAlso IsBound Then mChildHost.PaintCell(e)
        End Sub

        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            mChildHost.Position()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            mChildHost.Position()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            mChildHost.Position()
        End Sub

        ''' <summary>The control the grid draws into (the grid itself).</summary>
        Protected Overridable ReadOnly Property ControlForGridDisplay As Control
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property IsUpdating As Boolean
            Get
                Return mUpdateDepth > 0
            End Get
        End Property
#End Region

#Region "Binding"
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            SetDataBinding(dataSource, dataMember, False)
        End Sub

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String, ByVal hideNewColumns As Boolean)
            SetDataBinding(dataSource, dataMember, hideNewColumns, False)
        End Sub

        ''' <summary>Binds the grid: builds the bands and columns from the list's properties (keeping
        ''' the settings of columns already in the layout), raises InitializeLayout, shows the rows
        ''' and raises InitializeRow for each.</summary>
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String, ByVal hideNewColumns As Boolean, ByVal hideNewBands As Boolean)
            ' hideNewBands is never read, so new child bands are always shown, unlike UltraGrid,
            ' which hides the bands its layout did not already have when it is True.
            If mInitializing Then
                ' Inside the designer's BeginInit/EndInit: bound at EndInit, after the bands came in.
                mDataSource = dataSource
                mDataMember = If(dataMember, "")
                mBindAtEndInit = True
                Return
            End If
            mBindAtEndInit = False
            If mBindingList IsNot Nothing Then RemoveHandler mBindingList.ListChanged, AddressOf List_ListChanged
            If mSource IsNot Nothing Then
                mBinding = True
                Try
                    MyBase.DataSource = Nothing
                Finally
                    mBinding = False
                End Try
                mSource.Dispose()
                mSource = Nothing
            End If
            mDataSource = dataSource
            mDataMember = If(dataMember, "")
            ' A DataSet without a member shows its first table.
            Dim ds As DataSet = TryCast(dataSource, DataSet)
            If mDataMember = "" AndAlso ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then mDataMember = ds.Tables(0).TableName
            mList = Nothing
            mBindingList = Nothing
            mRows = Nothing
            mSelected.Rows.ClearLoose()
            mActiveChildRow = Nothing
            mActiveChildCell = Nothing
            mChildHost.Clear()
            mBinding = True
            Try
                MyBase.DataSource = Nothing
                If dataSource Is Nothing Then
                    mLayout.Bands.Clear()
                    Return
                End If
                If BindingContext Is Nothing Then BindingContext = New BindingContext()
                ' The DataGridView sees the data through a BindingSource, so BeginUpdate can hold
                ' back the list's changes (a refill of the bound table) until EndUpdate.
                mSource = New BindingSource(dataSource, mDataMember)
                mList = mSource.List
                mBindingList = TryCast(mList, IBindingList)
                If mUpdateDepth > 0 Then mSource.RaiseListChangedEvents = False
                BuildBands(hideNewColumns)
                MyBase.DataSource = mSource
            Finally
                mBinding = False
            End Try
            MergeGridColumns()
            RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(mLayout))
            ApplyAllColumns()
            ApplySort()
            If mBindingList IsNot Nothing Then AddHandler mBindingList.ListChanged, AddressOf List_ListChanged
            SyncRows()
            ApplyFilters()
            ApplyAutoFit()
            ClearSelection()
            ResetHorizontalScroll()
        End Sub

        Private Sub BuildBands(ByVal hideNewColumns As Boolean)
            Dim props As PropertyDescriptorCollection = Nothing
            Dim typed As ITypedList = TryCast(mList, ITypedList)
            If typed IsNot Nothing Then
                props = typed.GetItemProperties(Nothing)
            ElseIf mList IsNot Nothing Then
                props = ListBindingHelper.GetListItemProperties(mList)
            End If
            Dim band0 As UltraGridBand
            Dim key As String = mDataMember
            Dim dv As DataView = TryCast(mList, DataView)
            If dv IsNot Nothing AndAlso dv.Table IsNot Nothing Then key = dv.Table.TableName
            If mLayout.Bands.Count > 0 Then
                band0 = mLayout.Bands(0)
                band0.SetKey(key)
            Else
                band0 = New UltraGridBand(key, -1)
                mLayout.Bands.Append(band0)
            End If
            ' Child bands are made again from the data; one that existed (from the designer or an
            ' earlier binding) keeps its object and settings.
            mOldBands = New Dictionary(Of String, UltraGridBand)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 1 To mLayout.Bands.Count - 1
                If mLayout.Bands(i).Key IsNot Nothing Then mOldBands(mLayout.Bands(i).Key) = mLayout.Bands(i)
            Next
            mLayout.Bands.RemoveFrom(1)
            FillBand(band0, props, hideNewColumns, 0)
            mOldBands = Nothing
        End Sub

        Private Sub FillBand(ByVal band As UltraGridBand, ByVal props As PropertyDescriptorCollection, ByVal hideNewColumns As Boolean, ByVal depth As Integer, Optional ByVal accessors As List(Of PropertyDescriptor) = Nothing)
            Dim keep As New List(Of UltraGridColumn)
            Dim pos As Integer = 0
            If props IsNot Nothing Then
                For Each pd As PropertyDescriptor In props
                    If GetType(IList).IsAssignableFrom(pd.PropertyType) AndAlso pd.PropertyType IsNot GetType(Byte()) Then
                        ' A child relation (DataRowView) or a list property: a child band.
                        If depth < 4 Then
                            Dim child As UltraGridBand = Nothing
                            If mOldBands Is Nothing OrElse Not mOldBands.TryGetValue(pd.Name, child) Then child = New UltraGridBand(pd.Name, band.Index)
                            child.ParentBandIndex = band.Index
                            mLayout.Bands.Append(child)
                            Dim childProps As PropertyDescriptorCollection = Nothing
                            Dim chain As New List(Of PropertyDescriptor)(If(accessors, New List(Of PropertyDescriptor)()))
                            chain.Add(pd)
                            Try
                                childProps = ListBindingHelper.GetListItemProperties(mDataSource, mDataMember & If(mDataMember = "", "", ".") & pd.Name, Nothing)
                            Catch ex As Exception
                                ' Mono does not follow a member path here: the list gives the child's properties through the relations.
                                Dim typed As ITypedList = TryCast(mList, ITypedList)
                                childProps = If(typed Is Nothing, Nothing, typed.GetItemProperties(chain.ToArray()))
                            End Try
                            FillBand(child, childProps, hideNewColumns, depth + 1, chain)
                        End If
                        Continue For
                    End If
                    Dim c As UltraGridColumn = band.Columns.Find(pd.Name)
                    If c Is Nothing Then
                        c = New UltraGridColumn(pd.Name)
                        c.Header.SetVisiblePositionSilently(band.Columns.Count)
                        band.Columns.Insert(band.Columns.Count, c)
                        If hideNewColumns Then c.Hidden = True
                    End If
                    c.Descriptor = pd
                    c.IsUnbound = False
                    c.Band = band
                    ' Bound columns stand in the data's order (Columns(n) is the n-th field, as in
                    ' UltraGrid); designer columns without data and unbound ones follow them.
                    band.Columns.List.Remove(c)
                    band.Columns.List.Insert(pos, c)
                    keep.Add(c)
                    pos += 1
                Next
            End If
            ' Designer columns that the data does not have go; unbound columns stay.
            For Each c As UltraGridColumn In band.Columns.List.ToArray()
                If Not keep.Contains(c) AndAlso Not c.IsUnbound Then band.Columns.RemoveSilently(c)
            Next
        End Sub

        ''' <summary>Adds a DataGridView column for each layout column of band 0 the data did not create.</summary>
        Private Sub MergeGridColumns()
            If mLayout.Bands.Count = 0 Then Return
            For Each c As UltraGridColumn In mLayout.Bands(0).Columns
                If FindGridColumn(c.Key) Is Nothing Then AddGridColumn(c)
                If c.Style = ColumnStyle.Button OrElse c.Style = ColumnStyle.EditButton OrElse c.Style = ColumnStyle.CheckBox Then RebuildGridColumn(c)
            Next
            ' Grid columns of child relations and list properties are not shown in band 0.
            For Each dc As DataGridViewColumn In MyBase.Columns.Cast(Of DataGridViewColumn)().ToArray()
                If Not mLayout.Bands(0).Columns.Exists(dc.Name) Then MyBase.Columns.Remove(dc)
            Next
        End Sub

        Friend Function FindGridColumn(ByVal key As String) As DataGridViewColumn
            For Each dc As DataGridViewColumn In MyBase.Columns
                If String.Equals(dc.Name, key, StringComparison.OrdinalIgnoreCase) Then Return dc
            Next
            Return Nothing
        End Function

        Friend Sub AddGridColumn(ByVal c As UltraGridColumn)
            If FindGridColumn(c.Key) IsNot Nothing Then Return
            If Not IsBound AndAlso MyBase.DataSource Is Nothing AndAlso Not c.IsUnbound Then Return
            Dim dc As DataGridViewColumn = MakeGridColumn(c)
            MyBase.Columns.Add(dc)
            ApplyColumn(c)
            ApplyColumnOrder()
        End Sub

        Friend Sub RemoveGridColumn(ByVal c As UltraGridColumn)
            Dim dc As DataGridViewColumn = FindGridColumn(c.Key)
            If dc IsNot Nothing Then MyBase.Columns.Remove(dc)
        End Sub

        Private Function MakeGridColumn(ByVal c As UltraGridColumn) As DataGridViewColumn
            Dim dc As DataGridViewColumn
            Select Case c.Style
                ' EditButton becomes a plain button column, so no text can be typed into it;
                ' UltraGrid gives that style an editable text area with a small button beside it.
                Case ColumnStyle.Button, ColumnStyle.EditButton
                    Dim b As New DataGridViewButtonColumn()
                    b.UseColumnTextForButtonValue = False
                    dc = b
                Case ColumnStyle.CheckBox, ColumnStyle.TriStateCheckBox
                    dc = New DataGridViewCheckBoxColumn(c.Style = ColumnStyle.TriStateCheckBox)
                Case Else
                    If c.DataType Is GetType(Boolean) Then
                        dc = New DataGridViewCheckBoxColumn()
                    ElseIf GetType(Image).IsAssignableFrom(c.DataType) Then
                        dc = New DataGridViewImageColumn()
                    Else
                        dc = New DataGridViewTextBoxColumn()
                    End If
            End Select
            dc.Name = c.Key
            If Not c.IsUnbound Then dc.DataPropertyName = c.Key
            dc.HeaderText = c.Header.Caption
            Return dc
        End Function

        ''' <summary>Replaces the DataGridView column of a layout column (after its Style changed).</summary>
        Friend Sub RebuildGridColumn(ByVal c As UltraGridColumn)
            Dim old As DataGridViewColumn = FindGridColumn(c.Key)
            If old Is Nothing Then Return
            Dim wantButton As Boolean = (c.Style = ColumnStyle.Button OrElse c.Style = ColumnStyle.EditButton)
            Dim wantCheck As Boolean = (c.Style = ColumnStyle.CheckBox OrElse c.Style = ColumnStyle.TriStateCheckBox)
            If wantButton = (TypeOf old Is DataGridViewButtonColumn) AndAlso (Not wantCheck OrElse TypeOf old Is DataGridViewCheckBoxColumn) Then Return
            Dim idx As Integer = old.Index
            Dim dc As DataGridViewColumn = MakeGridColumn(c)
            If Not wantButton AndAlso Not wantCheck Then dc.DataPropertyName = old.DataPropertyName
            MyBase.Columns.RemoveAt(idx)
            MyBase.Columns.Insert(idx, dc)
            ApplyColumn(c)
        End Sub

        ''' <summary>Brings the rows of band 0 in line with the list and raises InitializeRow for the new ones.</summary>
        Friend Sub SyncRows()
            mDirty = False
            Dim b As UltraGridBand = If(mLayout.Bands.Count > 0, mLayout.Bands(0), Nothing)
            If mRows Is Nothing OrElse mRows.List IsNot mList Then mRows = New RowsCollection(Me, b, Nothing, mList)
            Dim created As List(Of UltraGridRow) = mRows.Sync()
            For Each r As UltraGridRow In created
                FireInitializeRow(r, False)
            Next
            If mFiltersDirty Then
                mFiltersDirty = False
                ApplyFilters()
            End If
            mChildHost.Layout()
        End Sub

        ''' <summary>True while the row objects lag behind the list (synced on next use).</summary>
        Friend ReadOnly Property RowsDirty As Boolean
            Get
                Return mDirty
            End Get
        End Property

        ''' <summary>Notes that the list changed; the rows follow on their next use or, once, after
        ''' the current message (so a table refilled row by row is synced once).</summary>
        Private Sub MarkDirty()
            mDirty = True
            mFiltersDirty = True
            If mSyncPosted OrElse mUpdateDepth > 0 OrElse Not IsHandleCreated OrElse InvokeRequired Then Return
            mSyncPosted = True
            BeginInvoke(New MethodInvoker(Sub()
                                              mSyncPosted = False
                                              If mDirty AndAlso mUpdateDepth = 0 Then SyncRows()
                                          End Sub))
        End Sub

        Private Sub List_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If mBinding Then Return
            If InvokeRequired OrElse mUpdateDepth > 0 Then
                ' Filled on another thread or inside BeginUpdate: only note it.
                mDirty = True
                mFiltersDirty = True
                Return
            End If
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged
                    If Not mDirty AndAlso mRows IsNot Nothing AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < mList.Count Then
                        Dim r As UltraGridRow = mRows.FindByItem(mList(e.NewIndex))
                        If r IsNot Nothing Then FireInitializeRow(r, True)
                    End If
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorDeleted, ListChangedType.PropertyDescriptorChanged
                    BuildBands(False)
                    MarkDirty()
                Case Else
                    MarkDirty()
            End Select
        End Sub

        Friend Sub FireInitializeRow(ByVal row As UltraGridRow, ByVal reInitialize As Boolean)
            If mInInitRow > 2 Then Return
            mInInitRow += 1
            Try
                RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(row, reInitialize))
            Finally
                mInInitRow -= 1
            End Try
        End Sub

        Friend Function GridRowAt(ByVal index As Integer) As DataGridViewRow
            If index < 0 OrElse index >= MyBase.Rows.Count Then Return Nothing
            Return MyBase.Rows(index)
        End Function

        Friend Function BaseSelectedRows() As List(Of DataGridViewRow)
            Dim l As New List(Of DataGridViewRow)
            For Each r As DataGridViewRow In SelectedRows
                l.Add(r)
            Next
            If l.Count = 0 AndAlso SelectionMode <> DataGridViewSelectionMode.FullRowSelect Then
                For Each c As DataGridViewCell In SelectedCells
                    If c.RowIndex >= 0 AndAlso Not l.Contains(c.OwningRow) Then l.Add(c.OwningRow)
                Next
            End If
            Return l
        End Function

        Friend Function CellFromGrid(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As UltraGridCell
            If Not IsBound OrElse rowIndex < 0 OrElse columnIndex < 0 OrElse rowIndex >= Rows.Count Then Return Nothing
            Dim dc As DataGridViewColumn = MyBase.Columns(columnIndex)
            Dim b As UltraGridBand = mLayout.Bands(0)
            If Not b.Columns.Exists(dc.Name) Then Return Nothing
            Return Rows(rowIndex).Cells(dc.Name)
        End Function

        Private Function FirstVisibleColumnIndex(ByVal preferred As Integer) As Integer
            If preferred >= 0 AndAlso preferred < MyBase.Columns.Count AndAlso MyBase.Columns(preferred).Visible Then Return preferred
            Dim first As DataGridViewColumn = MyBase.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            If first Is Nothing Then Return -1
            Return first.Index
        End Function

        Friend Sub SetRowVisible(ByVal r As DataGridViewRow, ByVal visible As Boolean)
            If r.Visible = visible Then Return
            Try
                If Not visible AndAlso CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = r.Index Then CurrentCell = Nothing
                Dim cm As CurrencyManager = If(mSource IsNot Nothing, mSource.CurrencyManager, Nothing)
                If cm IsNot Nothing AndAlso Not visible Then cm.SuspendBinding()
                r.Visible = visible
                If cm IsNot Nothing AndAlso Not visible Then cm.ResumeBinding()
            Catch ex As InvalidOperationException
                ' The current row of the currency manager cannot be hidden.
            End Try
        End Sub
#End Region

#Region "Applying the layout"
        Friend Sub ApplyColumn(ByVal c As UltraGridColumn)
            Dim dc As DataGridViewColumn = FindGridColumn(c.Key)
            If dc Is Nothing Then Return
            dc.HeaderText = c.Header.Caption
            If dc.Visible = c.Hidden Then
                Try
                    dc.Visible = Not c.Hidden
                Catch ex As InvalidOperationException
                End Try
            End If
            If dc.Width <> c.StoredWidth AndAlso c.StoredWidth > 0 Then dc.Width = Math.Max(c.StoredWidth, dc.MinimumWidth)
            dc.DefaultCellStyle.Format = If(c.Format, "")
            If c.FormatInfo IsNot Nothing Then dc.DefaultCellStyle.FormatProvider = c.FormatInfo
            dc.DefaultCellStyle.NullValue = If(c.NullText, If(mLayout.Override.NullText, ""))
            dc.DefaultCellStyle.WrapMode = If(c.CellMultiLine = DefaultableBoolean.True, DataGridViewTriState.True, DataGridViewTriState.NotSet)
            ApplyColumnReadOnly(c, dc)
            Dim a As Appearance = c.CellAppearance
            If a IsNot Nothing Then
                If Not a.BackColor.IsEmpty Then dc.DefaultCellStyle.BackColor = a.BackColor
                If Not a.ForeColor.IsEmpty Then dc.DefaultCellStyle.ForeColor = a.ForeColor
                dc.DefaultCellStyle.Alignment = ToCellAlignment(a.TextHAlign, a.TextVAlign)
            End If
            Dim h As Appearance = c.Header.Appearance
            If h IsNot Nothing Then
                If Not h.BackColor.IsEmpty Then dc.HeaderCell.Style.BackColor = h.BackColor
                If Not h.ForeColor.IsEmpty Then dc.HeaderCell.Style.ForeColor = h.ForeColor
            End If
            dc.ToolTipText = c.Header.ToolTipText
            If c.MinWidth > 0 Then dc.MinimumWidth = Math.Max(c.MinWidth, 2)
        End Sub

        ''' <summary>A column takes no edits when its activation, the layout's AllowUpdate or a
        ''' row-select click action say so (button columns still click).</summary>
        Private Sub ApplyColumnReadOnly(ByVal c As UltraGridColumn, ByVal dc As DataGridViewColumn)
            Dim ro As Boolean = (c.CellActivation <> Activation.AllowEdit) OrElse
                                (mLayout.Override.AllowUpdate = DefaultableBoolean.False) OrElse
                                (mLayout.Override.CellClickAction = CellClickAction.RowSelect AndAlso c.CellClickAction <> CellClickAction.Edit AndAlso c.CellClickAction <> CellClickAction.EditAndSelectText AndAlso Not TypeOf dc Is DataGridViewButtonColumn)
            If c.Descriptor IsNot Nothing AndAlso c.Descriptor.IsReadOnly Then ro = True
            Try
                If dc.ReadOnly <> ro Then dc.ReadOnly = ro
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Friend Shared Function ToCellAlignment(ByVal h As HAlign, ByVal v As VAlign) As DataGridViewContentAlignment
            If h = HAlign.Default AndAlso v = VAlign.Default Then Return DataGridViewContentAlignment.NotSet
            Return CType(CInt(AppearanceApplier.ToContentAlignment(h, v, ContentAlignment.MiddleLeft)), DataGridViewContentAlignment)
        End Function

        ''' <summary>Orders the DataGridView columns by the headers' VisiblePosition.</summary>
        Friend Sub ApplyColumnOrder()
            If mApplyingOrder OrElse mLayout.Bands.Count = 0 Then Return
            mApplyingOrder = True
            Try
                Dim ordered = mLayout.Bands(0).Columns.List.Select(Function(c, i) New With {.Col = c, .Pos = If(c.Header.VisiblePosition < 0, 10000 + i, c.Header.VisiblePosition), .I = i}).
                    OrderBy(Function(x) x.Pos).ThenBy(Function(x) x.I).ToList()
                Dim cols As New List(Of DataGridViewColumn)
                For Each x In ordered
                    Dim dc As DataGridViewColumn = FindGridColumn(x.Col.Key)
                    If dc IsNot Nothing Then cols.Add(dc)
                Next
                For Each dc As DataGridViewColumn In MyBase.Columns
                    If Not cols.Contains(dc) Then cols.Add(dc)
                Next
                If IsMono Then
                    ' Mono renumbers all columns by a plain sort after each change, so each column is
                    ' sent behind all others in turn, which leaves them in the wanted order.
                    For n As Integer = 0 To cols.Count - 1
                        cols(n).DisplayIndex = 100000 + n
                    Next
                Else
                    ' .NET: a column set to its place pushes the rest back.
                    For n As Integer = 0 To cols.Count - 1
                        If cols(n).DisplayIndex <> n Then cols(n).DisplayIndex = n
                    Next
                End If
            Catch ex As InvalidOperationException
            Finally
                mApplyingOrder = False
            End Try
        End Sub

        Friend Sub ApplyAllColumns()
            If mLayout.Bands.Count = 0 Then Return
            For Each c As UltraGridColumn In mLayout.Bands(0).Columns
                If FindGridColumn(c.Key) Is Nothing AndAlso (IsBound OrElse c.IsUnbound) Then AddGridColumn(c)
                ApplyColumn(c)
            Next
            ApplyColumnOrder()
            ApplySort()
            ApplyOverride()
        End Sub

        ''' <summary>Takes the widths and order the user gave the DataGridView columns back into the layout.</summary>
        Friend Sub ReadBackColumnState()
            If mLayout.Bands.Count = 0 Then Return
            For Each c As UltraGridColumn In mLayout.Bands(0).Columns
                Dim dc As DataGridViewColumn = FindGridColumn(c.Key)
                If dc IsNot Nothing Then
                    c.SetWidthSilently(dc.Width)
                    c.Header.SetVisiblePositionSilently(dc.DisplayIndex)
                End If
            Next
        End Sub

        Friend Sub ApplyOverride()
            Dim o As UltraGridOverride = mLayout.Override
            RowHeadersVisible = (o.RowSelectors = DefaultableBoolean.True)
            If o.RowSelectorWidth > 0 Then
                Try
                    RowHeadersWidth = Math.Max(o.RowSelectorWidth, 4)
                Catch ex As ArgumentException
                End Try
            End If
            Select Case o.SelectTypeRow
                Case SelectType.Single, SelectType.SingleAutoDrag
                    MultiSelect = False
                Case Else
                    MultiSelect = True
            End Select
            If o.CellClickAction = CellClickAction.CellSelect OrElse o.CellClickAction = CellClickAction.Edit OrElse o.CellClickAction = CellClickAction.EditAndSelectText Then
                If SelectionMode <> DataGridViewSelectionMode.RowHeaderSelect Then SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            Else
                If SelectionMode <> DataGridViewSelectionMode.FullRowSelect Then
                    Try
                        SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End If
            AllowUserToDeleteRows = (o.AllowDelete = DefaultableBoolean.True)
            Select Case o.AllowAddNew
                ' TemplateOnTop and FixedAddRowOnTop still give the DataGridView's new row, which
                ' always stands last, unlike UltraGrid, which puts its template add-row above the
                ' rows for these values.
                Case AllowAddNew.Yes, AllowAddNew.TemplateOnBottom, AllowAddNew.TemplateOnTop, AllowAddNew.TemplateOnTopWithTabRepeat, AllowAddNew.FixedAddRowOnTop
                    AllowUserToAddRows = mBindingList Is Nothing OrElse mBindingList.AllowNew
                Case Else
                    AllowUserToAddRows = False
            End Select
            If mLayout.Bands.Count > 0 Then
                For Each c As UltraGridColumn In mLayout.Bands(0).Columns
                    Dim dc As DataGridViewColumn = FindGridColumn(c.Key)
                    If dc IsNot Nothing Then ApplyColumnReadOnly(c, dc)
                Next
            End If
            Dim ra As Appearance = o.RowAppearance
            If ra IsNot Nothing AndAlso Not ra.BackColor.IsEmpty Then RowsDefaultCellStyle.BackColor = ra.BackColor
            If ra IsNot Nothing AndAlso Not ra.ForeColor.IsEmpty Then RowsDefaultCellStyle.ForeColor = ra.ForeColor
            Dim alt As Appearance = o.RowAlternateAppearance
            If alt IsNot Nothing AndAlso Not alt.BackColor.IsEmpty Then AlternatingRowsDefaultCellStyle.BackColor = alt.BackColor
            Dim sa As Appearance = o.SelectedRowAppearance
            If sa IsNot Nothing AndAlso Not sa.BackColor.IsEmpty Then DefaultCellStyle.SelectionBackColor = sa.BackColor
            If sa IsNot Nothing AndAlso Not sa.ForeColor.IsEmpty Then DefaultCellStyle.SelectionForeColor = sa.ForeColor
            Dim ha As Appearance = o.HeaderAppearance
            If ha IsNot Nothing AndAlso Not ha.BackColor.IsEmpty Then
                EnableHeadersVisualStyles = False
                ColumnHeadersDefaultCellStyle.BackColor = ha.BackColor
            End If
            If ha IsNot Nothing AndAlso Not ha.ForeColor.IsEmpty Then ColumnHeadersDefaultCellStyle.ForeColor = ha.ForeColor
            ' the height is a floor: a row stays at least as high as its text (Mono draws no text in a cell lower than Font.Height + 5)
            If o.DefaultRowHeight > 0 Then RowTemplate.Height = Math.Max(o.DefaultRowHeight, Font.Height + 5)
            Dim la As Appearance = mLayout.Appearance
            If la IsNot Nothing AndAlso Not la.BackColor.IsEmpty Then BackgroundColor = la.BackColor
            If la IsNot Nothing AndAlso la.FontData.ShouldSerialize Then
                Dim f As Font = la.FontData.ToFont(Font)
                If f IsNot Nothing Then Font = f
            End If
        End Sub

        Friend Sub ApplyAutoFit()
            Select Case mLayout.AutoFitStyle
                Case AutoFitStyle.ResizeAllColumns
                    For Each dc As DataGridViewColumn In MyBase.Columns
                        dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Next
                Case AutoFitStyle.ExtendLastColumn
                    Dim last As DataGridViewColumn = MyBase.Columns.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                    For Each dc As DataGridViewColumn In MyBase.Columns
                        dc.AutoSizeMode = If(dc Is last, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                    Next
                Case Else
                    For Each dc As DataGridViewColumn In MyBase.Columns
                        dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    Next
            End Select
        End Sub

        ''' <summary>Sorts the bound list by band 0's sorted columns (group-by columns first).</summary>
        Friend Sub ApplySort()
            If mLayout.Bands.Count = 0 OrElse mList Is Nothing Then Return
            Dim sc As SortedColumnsCollection = mLayout.Bands(0).SortedColumns
            ' The bound list itself is sorted here (DataView.Sort, or IBindingList.ApplySort with
            ' the first sorted column only), so the order shows in every view of the data;
            ' UltraGrid sorts its own rows by all sorted columns and leaves the source's order as
            ' it is.
            Dim dv As DataView = TryCast(mList, DataView)
            If dv IsNot Nothing Then
                Dim parts As New List(Of String)
                For Each c As UltraGridColumn In sc
                    If dv.Table.Columns.Contains(c.Key) Then parts.Add("[" & c.Key & "]" & If(c.SortIndicator = SortIndicator.Descending, " DESC", ""))
                Next
                Dim s As String = String.Join(", ", parts)
                If dv.Sort <> s Then dv.Sort = s
            ElseIf mBindingList IsNot Nothing AndAlso mBindingList.SupportsSorting Then
                If sc.Count > 0 AndAlso sc(0).Descriptor IsNot Nothing Then
                    mBindingList.ApplySort(sc(0).Descriptor, If(sc(0).SortIndicator = SortIndicator.Descending, ListSortDirection.Descending, ListSortDirection.Ascending))
                ElseIf sc.Count = 0 AndAlso mBindingList.IsSorted Then
                    mBindingList.RemoveSort()
                End If
            End If
            SyncRows()
        End Sub

        ''' <summary>Runs band 0's column filters over the rows; rows that fail are hidden.</summary>
        Friend Sub ApplyFilters()
            If mLayout.Bands.Count = 0 OrElse Not IsBound Then Return
            Dim filters As ColumnFiltersCollection = mLayout.Bands(0).ColumnFilters
            For Each r As UltraGridRow In Rows
                Dim out As Boolean = Not filters.Passes(r)
                Dim e As New FilterRowEventArgs(r, out)
                RaiseEvent FilterRow(Me, e)
                Dim changed As Boolean = (r.FilteredOut <> e.RowFilteredOut)
                r.FilteredOut = e.RowFilteredOut
                If changed OrElse e.RowFilteredOut Then
                    Dim gr As DataGridViewRow = r.GridRow
                    If gr IsNot Nothing AndAlso mLayout.Override.RowFilterAction <> RowFilterAction.AppearancesOnly Then SetRowVisible(gr, Not e.RowFilteredOut)
                End If
            Next
            Invalidate()
            ' Raised once per pass, with Column and NewColumnFilter left empty, even when no
            ' filter changed; UltraGrid raises it for the column whose filter changed, with both
            ' set.
            RaiseEvent AfterRowFilterChanged(Me, New AfterRowFilterChangedEventArgs())
        End Sub

        Friend Sub UpdateSummaries()
            Invalidate()
        End Sub
#End Region

#Region "Operations"
        ''' <summary>Holds back drawing and the list's changes until the matching EndUpdate.</summary>
        Public Sub BeginUpdate()
            mUpdateDepth += 1
            If mUpdateDepth = 1 AndAlso mSource IsNot Nothing Then mSource.RaiseListChangedEvents = False
            SuspendLayout()
        End Sub

        Public Sub EndUpdate()
            EndUpdate(True)
        End Sub

        Public Sub EndUpdate(ByVal invalidate As Boolean)
            If mUpdateDepth > 0 Then
                mUpdateDepth -= 1
                ResumeLayout()
                If mUpdateDepth = 0 AndAlso mSource IsNot Nothing AndAlso Not mSource.RaiseListChangedEvents Then
                    mSource.RaiseListChangedEvents = True
                    mSource.ResetBindings(False)
                End If
                If mUpdateDepth = 0 AndAlso mDirty Then SyncRows()
            End If
            If invalidate AndAlso mUpdateDepth = 0 Then Me.Invalidate()
        End Sub

        Public Function PerformAction(ByVal action As UltraGridAction) As Boolean
            Return PerformAction(action, False, False)
        End Function

        ''' <summary>Moves the active row, enters or leaves editing, deletes rows.</summary>
        Public Function PerformAction(ByVal action As UltraGridAction, ByVal shift As Boolean, ByVal control As Boolean) As Boolean
            Dim cur As Integer = If(CurrentCell IsNot Nothing, CurrentCell.RowIndex, -1)
            Select Case action
                Case UltraGridAction.NextRow
                    Return MoveToRow(NextVisibleRow(cur, 1))
                Case UltraGridAction.PrevRow
                    Return MoveToRow(NextVisibleRow(cur, -1))
                Case UltraGridAction.FirstRowInBand, UltraGridAction.FirstRowInGrid
                    Return MoveToRow(NextVisibleRow(-1, 1))
                Case UltraGridAction.LastRowInBand, UltraGridAction.LastRowInGrid
                    Return MoveToRow(NextVisibleRow(MyBase.Rows.Count, -1))
                Case UltraGridAction.EnterEditMode
                    Return BeginEdit(True)
                Case UltraGridAction.ExitEditMode
                    Return EndEdit()
                Case UltraGridAction.CommitRow
                    If IsCurrentCellInEditMode Then EndEdit()
                    If mSource IsNot Nothing Then mSource.EndEdit()
                    Return True
                Case UltraGridAction.UndoCell, UltraGridAction.UndoRow
                    Return CancelEdit()
                Case UltraGridAction.DeleteRows
                    Dim sel As New List(Of UltraGridRow)
                    For Each r As UltraGridRow In mSelected.Rows
                        sel.Add(r)
                    Next
                    Return sel.Count > 0 AndAlso DeleteRows(sel.ToArray(), True)
                Case UltraGridAction.NextCell, UltraGridAction.PrevCell
                    If CurrentCell Is Nothing Then Return False
                    Dim dir As DataGridViewElementStates = DataGridViewElementStates.Visible
                    Dim cur2 As DataGridViewColumn = MyBase.Columns(CurrentCell.ColumnIndex)
                    Dim nxt As DataGridViewColumn = If(action = UltraGridAction.NextCell, MyBase.Columns.GetNextColumn(cur2, dir, DataGridViewElementStates.None), MyBase.Columns.GetPreviousColumn(cur2, dir, DataGridViewElementStates.None))
                    If nxt Is Nothing Then Return False
                    CurrentCell = MyBase.Rows(CurrentCell.RowIndex).Cells(nxt.Index)
                    Return True
                Case UltraGridAction.ToggleCheckbox
                    If CurrentCell IsNot Nothing AndAlso TypeOf CurrentCell.Value Is Boolean Then
                        Dim c As UltraGridCell = ActiveCell
                        If c IsNot Nothing Then c.Value = Not CBool(c.Value)
                        Return True
                    End If
                    Return False
            End Select
            ' Any other action, ExpandRow and CollapseRow among them, does nothing here and gives
            ' False, where UltraGrid carries it out.
            Return False
        End Function

        Private Function NextVisibleRow(ByVal from As Integer, ByVal dir As Integer) As Integer
            Dim i As Integer = from + dir
            While i >= 0 AndAlso i < MyBase.Rows.Count
                If MyBase.Rows(i).Visible Then Return i
                i += dir
            End While
            Return -1
        End Function

        Private Function MoveToRow(ByVal index As Integer) As Boolean
            If index < 0 Then Return False
            Dim col As Integer = FirstVisibleColumnIndex(If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, -1))
            If col < 0 Then Return False
            CurrentCell = MyBase.Rows(index).Cells(col)
            If Not MultiSelect OrElse SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                ClearSelection()
                MyBase.Rows(index).Selected = True
            End If
            Return True
        End Function

        ''' <summary>Asks (when displayPrompt) and removes the rows' items from the bound list.</summary>
        Friend Function DeleteRows(ByVal rows As UltraGridRow(), ByVal displayPrompt As Boolean) As Boolean
            If displayPrompt Then
                ' The prompt is a plain MessageBox with fixed English text, and no
                ' BeforeRowsDeleted event comes first; in UltraGrid that event lets a handler
                ' cancel the delete or suppress the grid's own prompt.
                If MessageBox.Show(String.Format("Delete {0} row(s)?", rows.Length), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return False
            End If
            For Each r As UltraGridRow In rows
                Dim drv As DataRowView = TryCast(r.ListObject, DataRowView)
                If drv IsNot Nothing Then
                    drv.Delete()
                Else
                    Dim l As IList = If(r.ParentCollection IsNot Nothing, r.ParentCollection.List, Nothing)
                    If l IsNot Nothing AndAlso Not l.IsReadOnly AndAlso Not l.IsFixedSize Then l.Remove(r.ListObject)
                End If
            Next
            SyncRows()
            Return True
        End Function

#End Region

#Region "Events of the DataGridView"
        Friend Sub FireAfterSelectChange()
            mChildHost.SyncSelection()
            ' The type is always UltraGridRow, even when only cells were selected, whereas
            ' UltraGrid passes the type of the items whose selection changed (rows, cells or
            ' columns).
            RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs(GetType(UltraGridRow)))
        End Sub

        Friend Sub FireAfterCellUpdate(ByVal cell As UltraGridCell)
            RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
        End Sub

        ''' <summary>The DataGridView makes its columns again whenever it rebinds (a new binding
        ''' context when the grid is shown): the layout's settings go onto the new columns.</summary>
        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If mBinding OrElse mMerging OrElse Not IsBound OrElse e.ListChangedType <> ListChangedType.Reset Then Return
            mMerging = True
            Try
                MergeGridColumns()
                ApplyAllColumns()
                ApplyAutoFit()
                ' a new list makes its first row active, not selected
                ClearSelection()
            Finally
                mMerging = False
            End Try
        End Sub

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If Not mBinding AndAlso Not mChildSelecting Then FireAfterSelectChange()
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex < 0 OrElse Not IsBound OrElse e.RowIndex >= Rows.Count Then Return
            Dim row As UltraGridRow = Rows(e.RowIndex)
            ' RowArea stays Nothing here, and in the child views too, while UltraGrid tells which
            ' part of the row was double-clicked.
            RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(row, Nothing))
        End Sub

        Protected Overrides Sub OnCellContentClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Return
            If TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewButtonColumn Then
                Dim cell As UltraGridCell = CellFromGrid(e.RowIndex, e.ColumnIndex)
                If cell IsNot Nothing Then RaiseEvent ClickCellButton(Me, New CellEventArgs(cell))
            End If
        End Sub

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If mBinding Then Return
            Dim cell As UltraGridCell = CellFromGrid(e.RowIndex, e.ColumnIndex)
            If cell IsNot Nothing Then RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
        End Sub

        Protected Overrides Sub OnCurrentCellDirtyStateChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If IsCurrentCellDirty AndAlso CurrentCell IsNot Nothing Then
                Dim cell As UltraGridCell = CellFromGrid(CurrentCell.RowIndex, CurrentCell.ColumnIndex)
                If cell IsNot Nothing Then
                    RaiseEvent CellChange(Me, New CellEventArgs(cell))
                End If
                If UpdateMode = UpdateMode.OnCellChange AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell Then CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If e.Cancel Then Return
            ' A row or cell whose Activation forbids editing stays as it is.
            Dim cell As UltraGridCell = CellFromGrid(e.RowIndex, e.ColumnIndex)
            If cell IsNot Nothing AndAlso (cell.Row.Activation <> Activation.AllowEdit OrElse cell.Activation <> Activation.AllowEdit) Then
                e.Cancel = True
            End If
        End Sub

        Protected Overrides Sub OnRowValidated(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnRowValidated(e)
            If mBinding OrElse e.RowIndex < 0 OrElse Not IsBound OrElse e.RowIndex >= Rows.Count Then Return
            Dim r As UltraGridRow = Rows(e.RowIndex)
            If r.DataChanged Then
                ' No BeforeRowUpdate is raised first, unlike UltraGrid, where a handler can cancel
                ' the update there.
                r.Update()
                RaiseEvent AfterRowUpdate(Me, New RowEventArgs(r))
            End If
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            ' The DataGridView sorted the list; take the new sort into the layout.
            If mLayout.Bands.Count = 0 OrElse e.ColumnIndex < 0 Then Return
            Dim dc As DataGridViewColumn = MyBase.Columns(e.ColumnIndex)
            Dim b As UltraGridBand = mLayout.Bands(0)
            If Not b.Columns.Exists(dc.Name) Then Return
            Dim c As UltraGridColumn = b.Columns(dc.Name)
            If SortedColumn Is dc Then
                For Each oc As UltraGridColumn In b.SortedColumns
                    If oc IsNot c Then b.SortedColumns.RemoveInternal(oc) : oc.SetSortIndicatorSilently(SortIndicator.None)
                Next
                If Not b.SortedColumns.Contains(c) Then b.SortedColumns.AddInternal(c)
                c.SetSortIndicatorSilently(If(SortOrder = SortOrder.Descending, SortIndicator.Descending, SortIndicator.Ascending))
                SyncRows()
            End If
        End Sub

        ''' <summary>Shows the appearances of rows, cells, value lists and hidden cells.</summary>
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not IsBound OrElse mLayout.Bands.Count = 0 Then Return
            If e.RowIndex >= Rows.Count Then Return
            Dim dc As DataGridViewColumn = MyBase.Columns(e.ColumnIndex)
            Dim c As UltraGridColumn = mLayout.Bands(0).Columns.Find(dc.Name)
            If c Is Nothing Then Return
            Dim r As UltraGridRow = Rows(e.RowIndex)
            Dim cell As UltraGridCell = Nothing
            If r.CellsIfCreated IsNot Nothing Then cell = r.CellsIfCreated.IfCreated(c)
            If c.IsUnbound Then
                e.Value = r.Cells(c).Value
                e.FormattingApplied = False
            End If
            If cell IsNot Nothing AndAlso cell.Hidden Then
                e.Value = ""
                e.FormattingApplied = True
                Return
            End If
            If c.ValueList IsNot Nothing AndAlso Not TypeOf dc Is DataGridViewCheckBoxColumn AndAlso Not TypeOf dc Is DataGridViewImageColumn Then
                e.Value = c.FormatValue(e.Value)
                e.FormattingApplied = True
            End If
            ' Layout, band, column, row, cell: the later ones win (as the appearances resolve).
            Dim o As UltraGridOverride = mLayout.Override
            ApplyAppearance(e.CellStyle, o.RowAppearance)
            If e.RowIndex Mod 2 = 1 Then ApplyAppearance(e.CellStyle, o.RowAlternateAppearance)
            ApplyAppearance(e.CellStyle, o.CellAppearance)
            ApplyAppearance(e.CellStyle, c.CellAppearance)
            ApplyAppearance(e.CellStyle, r.AppearanceIfSet)
            ApplyAppearance(e.CellStyle, r.CellAppearanceIfSet)
            If cell IsNot Nothing Then ApplyAppearance(e.CellStyle, cell.AppearanceIfSet)
            Dim sel As Appearance = o.SelectedRowAppearance
            If sel IsNot Nothing Then
                If Not sel.BackColor.IsEmpty Then e.CellStyle.SelectionBackColor = sel.BackColor
                If Not sel.ForeColor.IsEmpty Then e.CellStyle.SelectionForeColor = sel.ForeColor
            End If
            If r.FilteredOut AndAlso mLayout.Override.RowFilterAction = RowFilterAction.AppearancesOnly Then e.CellStyle.ForeColor = SystemColors.GrayText
        End Sub

        Friend Shared Sub ApplyAppearance(ByVal style As DataGridViewCellStyle, ByVal a As Appearance)
            If a Is Nothing Then Return
            If Not a.BackColor.IsEmpty Then style.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then style.ForeColor = a.ForeColor
            If a.TextHAlign <> HAlign.Default OrElse a.TextVAlign <> VAlign.Default Then style.Alignment = ToCellAlignment(a.TextHAlign, a.TextVAlign)
            If a.FontData.Bold = DefaultableBoolean.True OrElse a.FontData.Italic = DefaultableBoolean.True OrElse a.FontData.Strikeout = DefaultableBoolean.True OrElse a.FontData.Underline = DefaultableBoolean.True Then
                Dim f As Font = a.FontData.ToFont(If(style.Font, Control.DefaultFont))
                If f IsNot Nothing Then style.Font = f
            End If
        End Sub

        ''' <summary>A typed value list text goes back into the data as the item's stored value.</summary>
        Protected Overrides Sub OnCellParsing(ByVal e As DataGridViewCellParsingEventArgs)
            MyBase.OnCellParsing(e)
            If e.ParsingApplied OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse mLayout.Bands.Count = 0 Then Return
            Dim c As UltraGridColumn = mLayout.Bands(0).Columns.Find(MyBase.Columns(e.ColumnIndex).Name)
            Dim vl As ValueList = If(c IsNot Nothing, TryCast(c.ValueList, ValueList), Nothing)
            If vl Is Nothing Then Return
            Dim txt As String = Convert.ToString(e.Value)
            For Each it As ValueListItem In vl.ValueListItems
                If String.Equals(it.DisplayText, txt, StringComparison.CurrentCultureIgnoreCase) Then
                    e.Value = it.DataValue
                    e.ParsingApplied = True
                    Return
                End If
            Next
        End Sub

        ''' <summary>The draw filter (DrawFilter) may take over the focus rectangle of rows and cells.</summary>
        Protected Overrides Sub OnRowPrePaint(ByVal e As DataGridViewRowPrePaintEventArgs)
            MyBase.OnRowPrePaint(e)
            If DrawFilter Is Nothing OrElse Not IsBound OrElse e.RowIndex < 0 OrElse e.RowIndex >= Rows.Count Then Return
            Dim row As UltraGridRow = Rows(e.RowIndex)
            Dim re As New RowUIElement(mMainElement, row, e.RowBounds, Me)
            Dim p As New UIElementDrawParams()
            p.Element = New RowSelectorUIElement(re, row, e.RowBounds, Me)
            p.Graphics = e.Graphics
            p.AppearanceData = row.AppearanceIfSet
            Try
                Dim phases As DrawPhase = DrawFilter.GetPhasesToFilter(p)
                If (phases And DrawPhase.BeforeDrawFocus) <> 0 AndAlso DrawFilter.DrawElement(DrawPhase.BeforeDrawFocus, p) Then
                    e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus
                End If
            Catch ex As Exception
                ' A failing filter leaves the default drawing.
            End Try
        End Sub

        ''' <summary>Row selectors take the colour of the row's RowSelectorAppearance.</summary>
        Protected Overrides Sub OnRowPostPaint(ByVal e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If Not RowHeadersVisible OrElse Not IsBound OrElse e.RowIndex < 0 OrElse e.RowIndex >= Rows.Count Then Return
            Dim a As Appearance = Rows(e.RowIndex).RowSelectorAppearanceIfSet
            If a Is Nothing OrElse a.BackColor.IsEmpty Then Return
            Dim rect As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, RowHeadersWidth, e.RowBounds.Height)
            Using b As New SolidBrush(a.BackColor)
                e.Graphics.FillRectangle(b, rect)
            End Using
        End Sub

        ''' <summary>Draws the summary line (sum, count...) of band 0 under the rows.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' All summaries go on one right-aligned line along the bottom of the client area,
            ' drawn over the rows beneath it, whereas UltraGrid draws each summary in a footer
            ' under its own column.
            MyBase.OnPaint(e)
            If mLayout.Bands.Count = 0 OrElse mLayout.Bands(0).Summaries.Count = 0 OrElse Not IsBound Then Return
            Dim parts As New List(Of String)
            For Each s As SummarySettings In mLayout.Bands(0).Summaries
                If s.Hidden OrElse s.SourceColumn Is Nothing Then Continue For
                Dim v As Object = s.Value
                Dim txt As String
                Try
                    txt = String.Format(s.DisplayFormat.Replace("{0}", "{0:" & If(String.IsNullOrEmpty(s.SourceColumn.Format), "N2", s.SourceColumn.Format) & "}"), v)
                Catch ex As FormatException
                    txt = Convert.ToString(v)
                End Try
                parts.Add(s.SourceColumn.Header.Caption & ": " & txt)
            Next
            If parts.Count = 0 Then Return
            Dim h As Integer = Font.Height + 6
            Dim rect As New Rectangle(0, ClientSize.Height - h - If(HorizontalScrollBar.Visible, HorizontalScrollBar.Height, 0), ClientSize.Width, h)
            Using b As New SolidBrush(SystemColors.Control)
                e.Graphics.FillRectangle(b, rect)
            End Using
            TextRenderer.DrawText(e.Graphics, String.Join("   ", parts), Font, rect, SystemColors.ControlText, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
        End Sub

        ''' <summary>Enter outside editing stays on the row and reaches KeyPress (as in the
        ''' Infragistics grid) instead of moving to the next row.</summary>
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter AndAlso Not e.Control AndAlso Not e.Alt AndAlso Not IsCurrentCellInEditMode Then
                OnKeyPress(New KeyPressEventArgs(ChrW(13)))
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        ''' <summary>Tracks the element under the pointer for DisplayLayout.UIElement.LastElementEntered.</summary>
        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            mMainElement.LastEntered = ElementAt(e.Location)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            mMainElement.LastEntered = ElementAt(e.Location)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            mMainElement.LastEntered = Nothing
            MyBase.OnMouseLeave(e)
        End Sub

        ''' <summary>The element at a point: a cell inside its row, a row selector, a header, or the grid.</summary>
        Friend Function ElementAt(ByVal pt As Point) As UIElement
            Dim hit As HitTestInfo = HitTest(pt.X, pt.Y)
            If IsBound AndAlso hit.RowIndex >= 0 AndAlso hit.RowIndex < Rows.Count Then
                Dim row As UltraGridRow = Rows(hit.RowIndex)
                Dim rowRect As Rectangle = GetRowDisplayRectangle(hit.RowIndex, False)
                Dim re As New RowUIElement(mMainElement, row, rowRect, Me)
                If hit.Type = DataGridViewHitTestType.RowHeader Then Return New RowSelectorUIElement(re, row, rowRect, Me)
                If hit.ColumnIndex >= 0 Then
                    Dim cell As UltraGridCell = CellFromGrid(hit.RowIndex, hit.ColumnIndex)
                    If cell IsNot Nothing Then Return New CellUIElement(re, cell, GetCellDisplayRectangle(hit.ColumnIndex, hit.RowIndex, False), Me)
                End If
                Return re
            End If
            If hit.Type = DataGridViewHitTestType.ColumnHeader AndAlso hit.ColumnIndex >= 0 AndAlso mLayout.Bands.Count > 0 Then
                Dim c As UltraGridColumn = mLayout.Bands(0).Columns.Find(MyBase.Columns(hit.ColumnIndex).Name)
                If c IsNot Nothing Then Return New HeaderUIElement(mMainElement, c, GetColumnDisplayRectangle(hit.ColumnIndex, False), Me)
            End If
            Return mMainElement
        End Function
#End Region
    End Class

    ''' <summary>
    ''' Shows the child band rows of a DataGridView's rows (the grid's top rows, or the rows of a
    ''' ChildBandView): an expanded row with child rows grows by the height of one ChildBandView per
    ''' child band, placed beneath its own cells and indented. A box at the left of the first cell
    ''' opens and closes a row that has child rows.
    ''' </summary>
    Friend Class ChildBandHost
        Private Const Indent As Integer = 16
        Private Const BoxSize As Integer = 9
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mHost As DataGridView
        Private ReadOnly mRowsOf As Func(Of RowsCollection)
        Private ReadOnly mViews As New Dictionary(Of UltraGridRow, List(Of ChildBandView))
        Private mLayingOut As Boolean

        Friend Sub New(ByVal grid As UltraGrid, ByVal host As DataGridView, ByVal rowsOf As Func(Of RowsCollection))
            mGrid = grid
            mHost = host
            mRowsOf = rowsOf
        End Sub

        ''' <summary>True when the grid's layout has a band under the rows' band.</summary>
        Private Function HasChildBands(ByVal rows As RowsCollection) As Boolean
            If rows Is Nothing OrElse rows.Band Is Nothing Then Return False
            For Each b As UltraGridBand In mGrid.DisplayLayout.Bands
                If b.ParentBandIndex = rows.Band.Index AndAlso b.Index <> rows.Band.Index Then Return True
            Next
            Return False
        End Function

        Private ReadOnly Property BaseHeight As Integer
            Get
                Return mHost.RowTemplate.Height
            End Get
        End Property

        ''' <summary>Removes all child views (before a new binding).</summary>
        Friend Sub Clear()
            For Each l As List(Of ChildBandView) In mViews.Values
                For Each v As ChildBandView In l
                    mHost.Controls.Remove(v)
                    v.Dispose()
                Next
            Next
            mViews.Clear()
        End Sub

        ''' <summary>Makes the child views of the expanded rows (and drops those of the others),
        ''' sizes the rows to hold them and places them.</summary>
        Friend Sub Layout()
            If mLayingOut Then Return
            Dim rows As RowsCollection = mRowsOf()
            If rows Is Nothing OrElse Not HasChildBands(rows) Then
                If mViews.Count > 0 Then Clear()
                Return
            End If
            mLayingOut = True
            Try
                Dim keep As New Dictionary(Of UltraGridRow, List(Of ChildBandView))
                For i As Integer = 0 To Math.Min(rows.Count, mHost.Rows.Count) - 1
                    Dim r As UltraGridRow = rows(i)
                    Dim gr As DataGridViewRow = mHost.Rows(i)
                    Dim extra As Integer = 0
                    If r.Expanded AndAlso gr.Visible Then
                        Dim old As List(Of ChildBandView) = Nothing
                        mViews.TryGetValue(r, old)
                        Dim l As New List(Of ChildBandView)
                        For Each cb As UltraGridChildBand In r.ChildBands
                            If cb.Band.Hidden OrElse cb.Rows.Count = 0 Then Continue For
                            Dim v As ChildBandView = If(old Is Nothing, Nothing, old.Find(Function(x) x.ChildBand Is cb))
                            If v Is Nothing Then
                                v = New ChildBandView(mGrid, cb)
                                mHost.Controls.Add(v)
                            End If
                            v.Reload()
                            l.Add(v)
                            extra += v.Height
                        Next
                        If l.Count > 0 Then keep(r) = l
                    End If
                    Dim wanted As Integer = BaseHeight + extra
                    If gr.Height <> wanted Then gr.Height = wanted
                Next
                For Each kv As KeyValuePair(Of UltraGridRow, List(Of ChildBandView)) In mViews
                    For Each v As ChildBandView In kv.Value
                        Dim kept As List(Of ChildBandView) = Nothing
                        If Not keep.TryGetValue(kv.Key, kept) OrElse Not kept.Contains(v) Then
                            mHost.Controls.Remove(v)
                            v.Dispose()
                        End If
                    Next
                Next
                mViews.Clear()
                For Each kv As KeyValuePair(Of UltraGridRow, List(Of ChildBandView)) In keep
                    mViews(kv.Key) = kv.Value
                Next
            Finally
                mLayingOut = False
            End Try
            Position()
            SyncSelection()
            mHost.Invalidate()
        End Sub

        ''' <summary>The height the host's rows take (child views included).</summary>
        Friend Function RowsHeight() As Integer
            Dim h As Integer = 0
            For Each gr As DataGridViewRow In mHost.Rows
                If gr.Visible Then h += gr.Height
            Next
            Return h
        End Function

        ''' <summary>Places each child view beneath its row's own cells (hidden while its row is
        ''' scrolled out of sight).</summary>
        Friend Sub Position()
            For Each kv As KeyValuePair(Of UltraGridRow, List(Of ChildBandView)) In mViews
                Dim idx As Integer = kv.Key.Index
                Dim rect As Rectangle = Rectangle.Empty
                If idx >= 0 AndAlso idx < mHost.Rows.Count Then rect = mHost.GetRowDisplayRectangle(idx, False)
                Dim y As Integer = rect.Top + BaseHeight
                Dim x As Integer = Indent + kv.Key.Band.Indentation - mHost.HorizontalScrollingOffset + If(mHost.RowHeadersVisible, mHost.RowHeadersWidth, 0)
                For Each v As ChildBandView In kv.Value
                    If rect.Height <= BaseHeight Then
                        v.Visible = False
                    Else
                        v.SetBounds(x, y, v.PreferredWidth, v.Height)
                        v.Visible = True
                    End If
                    y += v.Height
                Next
            Next
        End Sub

        ''' <summary>The child views show the grid's selected child rows.</summary>
        Friend Sub SyncSelection()
            For Each l As List(Of ChildBandView) In mViews.Values
                For Each v As ChildBandView In l
                    v.SyncSelection()
                Next
            Next
        End Sub

        ''' <summary>Makes a child row (at any depth under the host's rows) the active row of its view.</summary>
        Friend Function ActivateRow(ByVal row As UltraGridRow) As Boolean
            For Each l As List(Of ChildBandView) In mViews.Values
                For Each v As ChildBandView In l
                    If v.ActivateRow(row) Then Return True
                Next
            Next
            Return False
        End Function

        Private Function ToggleBox(ByVal cellBounds As Rectangle) As Rectangle
            Return New Rectangle(cellBounds.Left + 3, cellBounds.Top + (BaseHeight - BoxSize) \ 2, BoxSize, BoxSize)
        End Function

        Private Function IsFirstColumn(ByVal columnIndex As Integer) As Boolean
            ' The visible column shown leftmost (Mono's GetFirstColumn does not skip hidden ones).
            Dim first As DataGridViewColumn = Nothing
            For Each dc As DataGridViewColumn In mHost.Columns
                If dc.Visible AndAlso (first Is Nothing OrElse dc.DisplayIndex < first.DisplayIndex) Then first = dc
            Next
            Return first IsNot Nothing AndAlso first.Index = columnIndex
        End Function

        Private Function RowWithChildren(ByVal rowIndex As Integer) As UltraGridRow
            Dim rows As RowsCollection = mRowsOf()
            If rowIndex < 0 OrElse rows Is Nothing OrElse rowIndex >= rows.Count OrElse Not HasChildBands(rows) Then Return Nothing
            Dim r As UltraGridRow = rows(rowIndex)
            If Not r.HasChild() Then Return Nothing
            Return r
        End Function

        ''' <summary>Draws a row's cell text at the top of its own height (the child views take
        ''' the rest) and the open/close box of a row with child rows.</summary>
        Friend Sub PaintCell(ByVal e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If mViews.Count = 0 AndAlso Not HasChildBands(mRowsOf()) Then Return
            Dim r As UltraGridRow = If(IsFirstColumn(e.ColumnIndex), RowWithChildren(e.RowIndex), Nothing)
            Dim tall As Boolean = e.CellBounds.Height > BaseHeight
            If r Is Nothing AndAlso Not tall Then Return
            Dim selected As Boolean = (e.State And DataGridViewElementStates.Selected) <> 0
            Using b As New SolidBrush(If(selected, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor))
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            e.Paint(e.CellBounds, DataGridViewPaintParts.Border)
            Dim top As New Rectangle(e.CellBounds.Left, e.CellBounds.Top, e.CellBounds.Width, BaseHeight)
            If r IsNot Nothing Then top = New Rectangle(top.Left + BoxSize + 6, top.Top, Math.Max(top.Width - BoxSize - 6, 0), top.Height)
            Dim align As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            Select Case e.CellStyle.Alignment
                Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                    align = align Or TextFormatFlags.Right
                Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter
                    align = align Or TextFormatFlags.HorizontalCenter
            End Select
            If Not TypeOf e.Value Is Boolean AndAlso Not TypeOf e.Value Is Image Then
                Dim text As String = If(TypeOf e.FormattedValue Is String, CStr(e.FormattedValue), Convert.ToString(e.Value))
                Dim fore As Color = If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
                If fore.IsEmpty OrElse fore.A = 0 Then fore = SystemColors.ControlText
                TextRenderer.DrawText(e.Graphics, text, If(e.CellStyle.Font, mHost.Font), top, fore, align)
            End If
            If r IsNot Nothing Then
                Dim box As Rectangle = ToggleBox(e.CellBounds)
                e.Graphics.FillRectangle(Brushes.White, box)
                e.Graphics.DrawRectangle(Pens.Gray, box)
                Dim mid As Integer = box.Top + BoxSize \ 2
                e.Graphics.DrawLine(Pens.Black, box.Left + 2, mid, box.Right - 2, mid)
                If Not r.Expanded Then e.Graphics.DrawLine(Pens.Black, box.Left + BoxSize \ 2, box.Top + 2, box.Left + BoxSize \ 2, box.Bottom - 2)
            End If
            e.Handled = True
        End Sub

        ''' <summary>A click on the open/close box of a row turns its Expanded (true when it did).</summary>
        Friend Function ToggleAt(ByVal rowIndex As Integer, ByVal columnIndex As Integer, ByVal location As Point) As Boolean
            If columnIndex < 0 OrElse Not IsFirstColumn(columnIndex) Then Return False
            Dim r As UltraGridRow = RowWithChildren(rowIndex)
            If r Is Nothing Then Return False
            Dim box As Rectangle = ToggleBox(New Rectangle(0, 0, 100, BaseHeight))
            box.Inflate(3, 3)
            If Not box.Contains(location) Then Return False
            r.Expanded = Not r.Expanded
            Return True
        End Function
    End Class

    ''' <summary>
    ''' The rows of one child band under one parent row: a read-only DataGridView with the band's
    ''' visible columns (caption, width, format, appearances), placed by the parent's ChildBandHost.
    ''' Clicks make the row the grid's active and selected row; double clicks reach the grid's
    ''' DoubleClickRow and DoubleClick.
    ''' </summary>
    Friend Class ChildBandView
        Inherits DataGridView
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mChild As UltraGridChildBand
        Private ReadOnly mHost As ChildBandHost
        Private mRows As New List(Of UltraGridRow)
        Private mColumns As New List(Of UltraGridColumn)
        Private mSyncing As Boolean

        Friend Sub New(ByVal grid As UltraGrid, ByVal child As UltraGridChildBand)
            mGrid = grid
            mChild = child
            mHost = New ChildBandHost(grid, Me, Function() mChild.Rows)
            ' Child rows are read-only and cannot be sorted here (NotSortable columns, no scroll
            ' bars), unlike UltraGrid, where child band cells edit and sort as band 0's do.
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            ScrollBars = ScrollBars.None
            MultiSelect = False
            BorderStyle = BorderStyle.FixedSingle
            Font = grid.Font
            BackgroundColor = grid.BackgroundColor
            RowTemplate.Height = grid.RowTemplate.Height
            Dim cca As CellClickAction = child.Band.Override.CellClickAction
            If cca = CellClickAction.Default Then cca = grid.DisplayLayout.Override.CellClickAction
            SelectionMode = If(cca = CellClickAction.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
        End Sub

        Friend ReadOnly Property ChildBand As UltraGridChildBand
            Get
                Return mChild
            End Get
        End Property

        Friend ReadOnly Property PreferredWidth As Integer
            Get
                Dim w As Integer = 2
                For Each dc As DataGridViewColumn In Columns
                    If dc.Visible Then w += dc.Width
                Next
                Return Math.Max(w, 40)
            End Get
        End Property

        ''' <summary>Builds the columns and rows again from the band and the child rows.</summary>
        Friend Sub Reload()
            Dim band As UltraGridBand = mChild.Band
            Dim cols As List(Of UltraGridColumn) = band.Columns.List.Where(Function(c) Not c.Hidden).
                Select(Function(c, i) New With {.Col = c, .Pos = If(c.Header.VisiblePosition < 0, 10000 + i, c.Header.VisiblePosition), .I = i}).
                OrderBy(Function(x) x.Pos).ThenBy(Function(x) x.I).Select(Function(x) x.Col).ToList()
            mRows = mChild.Rows.GetAllNonGroupByRows().ToList()
            mSyncing = True
            Try
                If Not cols.SequenceEqual(mColumns) Then
                    Rows.Clear()
                    Columns.Clear()
                    For Each c As UltraGridColumn In cols
                        Dim dc As DataGridViewColumn
                        ' Child columns are only text or check box columns: a button or image
                        ' column of a child band shows as text and never raises ClickCellButton,
                        ' unlike in UltraGrid.
                        If c.DataType Is GetType(Boolean) Then
                            dc = New DataGridViewCheckBoxColumn()
                        Else
                            dc = New DataGridViewTextBoxColumn()
                        End If
                        dc.Name = c.Key
                        dc.SortMode = DataGridViewColumnSortMode.NotSortable
                        Columns.Add(dc)
                    Next
                    mColumns = cols
                End If
                ' Captions, widths and alignment as the band's columns say now.
                For i As Integer = 0 To mColumns.Count - 1
                    Dim c As UltraGridColumn = mColumns(i)
                    Dim dc As DataGridViewColumn = Columns(i)
                    dc.HeaderText = c.Header.Caption
                    dc.ToolTipText = c.Header.ToolTipText
                    dc.Width = If(c.StoredWidth > 0, Math.Max(c.StoredWidth, dc.MinimumWidth), 100)
                    Dim a As Appearance = c.CellAppearance
                    If a IsNot Nothing Then dc.DefaultCellStyle.Alignment = UltraGrid.ToCellAlignment(a.TextHAlign, a.TextVAlign)
                Next
                Rows.Clear()
                For Each r As UltraGridRow In mRows
                    Dim values(mColumns.Count - 1) As Object
                    For i As Integer = 0 To mColumns.Count - 1
                        If TypeOf Columns(i) Is DataGridViewCheckBoxColumn Then
                            Dim v As Object = r.Cells(mColumns(i)).Value
                            values(i) = If(TypeOf v Is Boolean, v, False)
                        Else
                            values(i) = r.Cells(mColumns(i)).Text
                        End If
                    Next
                    Rows.Add(values)
                Next
                ColumnHeadersVisible = band.ColHeadersVisible
            Finally
                mSyncing = False
            End Try
            ClearSelection()
            mHost.Layout()
            Height = If(ColumnHeadersVisible, ColumnHeadersHeight, 0) + mHost.RowsHeight() + 2
        End Sub

        Private Function RowAt(ByVal index As Integer) As UltraGridRow
            If index < 0 OrElse index >= mRows.Count Then Return Nothing
            Return mRows(index)
        End Function

        Private Function CellAt(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As UltraGridCell
            Dim r As UltraGridRow = RowAt(rowIndex)
            If r Is Nothing OrElse columnIndex < 0 OrElse columnIndex >= mColumns.Count Then Return Nothing
            Return r.Cells(mColumns(columnIndex))
        End Function

        ''' <summary>Selects the rows the grid holds as selected (and leaves the others).</summary>
        Friend Sub SyncSelection()
            If mSyncing Then Return
            mSyncing = True
            Try
                For i As Integer = 0 To Math.Min(mRows.Count, Rows.Count) - 1
                    Dim sel As Boolean = mGrid.Selected.Rows.Contains(mRows(i))
                    If SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                        If Rows(i).Selected <> sel Then Rows(i).Selected = sel
                    ElseIf Not sel Then
                        For Each c As DataGridViewCell In Rows(i).Cells
                            If c.Selected Then c.Selected = False
                        Next
                    End If
                Next
            Finally
                mSyncing = False
            End Try
            mHost.SyncSelection()
        End Sub

        ''' <summary>Makes a row of this view (or of a view under it) the grid's active row.</summary>
        Friend Function ActivateRow(ByVal row As UltraGridRow) As Boolean
            Dim i As Integer = mRows.IndexOf(row)
            If i < 0 Then Return mHost.ActivateRow(row)
            Dim col As DataGridViewColumn = Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            mGrid.ActivateChildRow(row, If(col Is Nothing, Nothing, row.Cells(mColumns(col.Index))))
            Return True
        End Function

        Protected Overrides Sub OnCellMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.Button = MouseButtons.Left Then mHost.ToggleAt(e.RowIndex, e.ColumnIndex, e.Location)
        End Sub

        Protected Overrides Sub OnCellMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDown(e)
            Dim r As UltraGridRow = RowAt(e.RowIndex)
            If r IsNot Nothing Then mGrid.ActivateChildRow(r, CellAt(e.RowIndex, e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            Dim r As UltraGridRow = RowAt(e.RowIndex)
            If r IsNot Nothing Then mGrid.FireDoubleClickRow(r)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            mGrid.FireDoubleClick(e)
        End Sub

        ''' <summary>The appearances of the column, row and cell (as on the grid's own rows).</summary>
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing Then Return
            UltraGrid.ApplyAppearance(e.CellStyle, mGrid.DisplayLayout.Override.RowAppearance)
            UltraGrid.ApplyAppearance(e.CellStyle, mChild.Band.Override.RowAppearance)
            UltraGrid.ApplyAppearance(e.CellStyle, cell.Column.CellAppearance)
            UltraGrid.ApplyAppearance(e.CellStyle, cell.Row.AppearanceIfSet)
            UltraGrid.ApplyAppearance(e.CellStyle, cell.Row.CellAppearanceIfSet)
            UltraGrid.ApplyAppearance(e.CellStyle, cell.AppearanceIfSet)
            If cell.Hidden Then
                e.Value = ""
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>A cell's appearance image (as the task icons) is drawn in the cell.</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled Then Return
            mHost.PaintCell(e)
            If e.Handled Then Return
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            Dim img As Image = Nothing
            If cell IsNot Nothing AndAlso cell.AppearanceIfSet IsNot Nothing Then img = TryCast(cell.AppearanceIfSet.Image, Image)
            If img Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim b As Rectangle = e.CellBounds
            Dim h As Integer = Math.Min(RowTemplate.Height, b.Height)
            e.Graphics.DrawImage(img, New Rectangle(b.Left + Math.Max((b.Width - img.Width) \ 2, 0), b.Top + Math.Max((h - img.Height) \ 2, 0), Math.Min(img.Width, b.Width), Math.Min(img.Height, h)))
            e.Handled = True
        End Sub
    End Class

End Namespace
