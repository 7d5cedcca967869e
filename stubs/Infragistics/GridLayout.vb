' Stand-in for the layout side of Infragistics.Win.UltraWinGrid: UltraGridLayout, UltraGridOverride,
' UltraGridBand, UltraGridColumn and their headers, summaries, sorted columns and filters, and the
' XML layout files (SaveAsXml / LoadFromXml) holding column order, width, visibility and sorting.
Imports System.Xml
Imports System.IO

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>Settings shared by the bands of a grid (or one band); the grid applies those WinForms can show.</summary>
    Public Class UltraGridOverride
        Friend Grid As UltraGrid
        Private mRowAppearance As New Appearance()
        Private mCellAppearance As New Appearance()
        Private mHeaderAppearance As New Appearance()
        Private mSelectedRowAppearance As New Appearance()
        Private mActiveRowAppearance As New Appearance()
        Private mRowAlternateAppearance As New Appearance()
        Private mCellClickAction As CellClickAction
        Private mSelectTypeRow As SelectType
        Private mRowSelectors As DefaultableBoolean
        Private mAllowDelete As DefaultableBoolean
        Private mAllowAddNew As AllowAddNew
        Private mAllowUpdate As DefaultableBoolean
        Private mHeaderClickAction As HeaderClickAction
        Private mDefaultRowHeight As Integer = -1
        Private mRowSelectorWidth As Integer = 0
        Private mCellMultiLine As DefaultableBoolean
        Private mNullText As String = ""

        Private Sub Changed()
            If Grid IsNot Nothing Then Grid.ApplyOverride()
        End Sub

        Public Property RowAppearance As Appearance
            Get
                Return mRowAppearance
            End Get
            Set(ByVal value As Appearance)
                mRowAppearance = If(value, New Appearance())
                Changed()
            End Set
        End Property
        Public Property CellAppearance As Appearance
            Get
                Return mCellAppearance
            End Get
            Set(ByVal value As Appearance)
                mCellAppearance = If(value, New Appearance())
                Changed()
            End Set
        End Property
        Public Property HeaderAppearance As Appearance
            Get
                Return mHeaderAppearance
            End Get
            Set(ByVal value As Appearance)
                mHeaderAppearance = If(value, New Appearance())
                Changed()
            End Set
        End Property
        Public Property SelectedRowAppearance As Appearance
            Get
                Return mSelectedRowAppearance
            End Get
            Set(ByVal value As Appearance)
                mSelectedRowAppearance = If(value, New Appearance())
                Changed()
            End Set
        End Property
        Public Property ActiveRowAppearance As Appearance
            Get
                Return mActiveRowAppearance
            End Get
            Set(ByVal value As Appearance)
                mActiveRowAppearance = If(value, New Appearance())
                Changed()
            End Set
        End Property
        Public Property RowAlternateAppearance As Appearance
            Get
                Return mRowAlternateAppearance
            End Get
            Set(ByVal value As Appearance)
                mRowAlternateAppearance = If(value, New Appearance())
                Changed()
            End Set
        End Property
        Public Property CellClickAction As CellClickAction
            Get
                Return mCellClickAction
            End Get
            Set(ByVal value As CellClickAction)
                mCellClickAction = value
                Changed()
            End Set
        End Property
        Public Property SelectTypeRow As SelectType
            Get
                Return mSelectTypeRow
            End Get
            Set(ByVal value As SelectType)
                mSelectTypeRow = value
                Changed()
            End Set
        End Property
        Public Property RowSelectors As DefaultableBoolean
            Get
                Return mRowSelectors
            End Get
            Set(ByVal value As DefaultableBoolean)
                mRowSelectors = value
                Changed()
            End Set
        End Property
        Public Property AllowDelete As DefaultableBoolean
            Get
                Return mAllowDelete
            End Get
            Set(ByVal value As DefaultableBoolean)
                mAllowDelete = value
                Changed()
            End Set
        End Property
        Public Property AllowAddNew As AllowAddNew
            Get
                Return mAllowAddNew
            End Get
            Set(ByVal value As AllowAddNew)
                mAllowAddNew = value
                Changed()
            End Set
        End Property
        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return mAllowUpdate
            End Get
            Set(ByVal value As DefaultableBoolean)
                mAllowUpdate = value
                Changed()
            End Set
        End Property
        Public Property HeaderClickAction As HeaderClickAction
            Get
                Return mHeaderClickAction
            End Get
            Set(ByVal value As HeaderClickAction)
                mHeaderClickAction = value
                Changed()
            End Set
        End Property
        Public Property DefaultRowHeight As Integer
            Get
                Return mDefaultRowHeight
            End Get
            Set(ByVal value As Integer)
                mDefaultRowHeight = value
                Changed()
            End Set
        End Property
        Public Property RowSelectorWidth As Integer
            Get
                Return mRowSelectorWidth
            End Get
            Set(ByVal value As Integer)
                mRowSelectorWidth = value
                Changed()
            End Set
        End Property
        Public Property CellMultiLine As DefaultableBoolean
            Get
                Return mCellMultiLine
            End Get
            Set(ByVal value As DefaultableBoolean)
                mCellMultiLine = value
                Changed()
            End Set
        End Property
        Public Property NullText As String
            Get
                Return mNullText
            End Get
            Set(ByVal value As String)
                mNullText = If(value, "")
                Changed()
            End Set
        End Property

        ' Settings kept for the designers; the WinForms grid has no counterpart for them.
        Public Property HotTrackRowAppearance As New Appearance()
        Public Property HotTrackCellAppearance As New Appearance()
        Public Property RowSelectorAppearance As New Appearance()
        Public Property SelectedCellAppearance As New Appearance()
        Public Property ActiveCellAppearance As New Appearance()
        Public Property CardAreaAppearance As New Appearance()
        Public Property GroupByRowAppearance As New Appearance()
        Public Property GroupBySummaryValueAppearance As New Appearance()
        Public Property SummaryValueAppearance As New Appearance()
        Public Property SummaryFooterAppearance As New Appearance()
        Public Property SummaryFooterCaptionAppearance As New Appearance()
        Public Property TemplateAddRowAppearance As New Appearance()
        Public Property FilterRowPromptAppearance As New Appearance()
        Public Property FilterCellAppearance As New Appearance()
        Public Property FilterClearButtonAppearance As New Appearance()
        Public Property CellButtonAppearance As New Appearance()
        Public Property FixedHeaderAppearance As New Appearance()
        Public Property AddRowAppearance As New Appearance()
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleHeader As UIElementBorderStyle
        Public Property BorderStyleRowSelector As UIElementBorderStyle
        Public Property BorderStyleSummaryValue As UIElementBorderStyle
        Public Property BorderStyleSummaryFooter As UIElementBorderStyle
        Public Property BorderStyleSummaryFooterCaption As UIElementBorderStyle
        Public Property BorderStyleTemplateAddRow As UIElementBorderStyle
        Public Property BorderStyleFilterRow As UIElementBorderStyle
        Public Property BorderStyleFilterCell As UIElementBorderStyle
        Public Property CellPadding As Integer
        Public Property CellSpacing As Integer
        Public Property RowSpacingBefore As Integer
        Public Property RowSpacingAfter As Integer
        Public Property RowSizing As RowSizing
        Public Property RowSizingArea As Integer
        Public Property RowSizingAutoMaxLines As Integer
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSelectorStyle As HeaderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
        Public Property AllowRowLayoutCellSizing As RowLayoutSizing
        Public Property AllowRowLayoutLabelSizing As RowLayoutSizing
        Public Property AllowRowLayoutCellSpanSizing As Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing
        Public Property AllowRowLayoutLabelSpanSizing As Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing
        Public Property AllowRowLayoutColMoving As Infragistics.Win.Layout.GridBagLayoutAllowMoving
        Public Property AllowMultiCellOperations As AllowMultiCellOperation
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowColSwapping As AllowColSwapping
        Public Property AllowGroupBy As DefaultableBoolean
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property RowFilterAction As RowFilterAction
        Public Property RowFilterMode As RowFilterMode
        Public Property FilterUIType As FilterUIType
        Public Property FilterComparisonType As FilterComparisonType
        Public Property FilterComparisonStyle As FilterComparisonStyle
        Public Property FilterOperandStyle As FilterOperandStyle
        Public Property FilterOperatorDefaultValue As FilterOperatorDefaultValue
        Public Property FilterEvaluationTrigger As FilterEvaluationTrigger
        Public Property GroupBySummaryDisplayStyle As GroupBySummaryDisplayStyle
        Public Property GroupByRowExpansionStyle As GroupByRowExpansionStyle
        Public Property GroupByRowInitialExpansionState As GroupByRowInitialExpansionState
        Public Property GroupByColumnsHidden As DefaultableBoolean
        Public Property SummaryFooterCaptionVisible As DefaultableBoolean
        Public Property SummaryDisplayArea As SummaryDisplayAreas
        Public Property FixedHeaderIndicator As FixedHeaderIndicator
        Public Property SpecialRowSeparator As SpecialRowSeparator
        Public Property SpecialRowSeparatorHeight As Integer
        Public Property ExpansionIndicator As ShowExpansionIndicator
        Public Property CellDisplayStyle As CellDisplayStyle
        Public Property HeaderPlacement As HeaderPlacement
        Public Property TipStyleCell As TipStyle
        Public Property TipStyleHeader As TipStyle
        Public Property TipStyleRowConnector As TipStyle
        Public Property TipStyleScroll As TipStyle
        Public Property MaxSelectedRows As Integer
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property SelectTypeGroupByRow As SelectType
        Public Property WrapHeaderText As DefaultableBoolean
        Public Property MergedCellStyle As Integer
        Public Property ActiveAppearancesEnabled As DefaultableBoolean
        Public Property SelectedAppearancesEnabled As DefaultableBoolean
        Public Property RowSelectorNumberStyle As Integer
        Public Property RowSelectorHeaderStyle As Integer
        Public Property RowPreviewAppearance As New Appearance()
        Public Property ColumnHeaderTextOrientation As TextOrientationInfo
        Public Property GroupByRowSpacingBefore As Integer
        Public Property GroupByRowSpacingAfter As Integer
        Public Property GroupByRowDescriptionMask As String = ""
    End Class

    Public Enum CardStyle
        MergedLabels = 0
        StandardLabels = 1
        VariableHeight = 2
        Compressed = 3
    End Enum

    Public Class CardSettings
        Public Property Style As CardStyle
        Public Property CaptionField As String = ""
        Public Property MaxCardAreaCols As Integer
        Public Property MaxCardAreaRows As Integer
        Public Property Width As Integer
        Public Property ShowCaption As Boolean = True
        Public Property AllowSizing As Boolean
        Public Property AutoFit As Boolean
    End Class

    ''' <summary>Texts the grid shows, replaceable by key (SetCustomizedString).</summary>
    Public Class ResourceCustomizer
        Private ReadOnly mStrings As New Dictionary(Of String, String)(StringComparer.Ordinal)

        Public Sub SetCustomizedString(ByVal name As String, ByVal value As String)
            If value Is Nothing Then
                mStrings.Remove(name)
            Else
                mStrings(name) = value
            End If
        End Sub

        Public Function GetCustomizedString(ByVal name As String) As String
            Dim v As String = Nothing
            If mStrings.TryGetValue(name, v) Then Return v
            Return Nothing
        End Function

        Public Sub ResetCustomizedString(ByVal name As String)
            mStrings.Remove(name)
        End Sub

        Public Sub ResetAllCustomizedStrings()
            mStrings.Clear()
        End Sub
    End Class

    Public NotInheritable Class Resources
        Private Shared ReadOnly mCustomizer As New ResourceCustomizer()

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Customizer As ResourceCustomizer
            Get
                Return mCustomizer
            End Get
        End Property

        ''' <summary>The customized text of a key, or the given default.</summary>
        Friend Shared Function GetString(ByVal name As String, ByVal fallback As String) As String
            Return If(mCustomizer.GetCustomizedString(name), fallback)
        End Function
    End Class

    ''' <summary>The layout of a grid: its bands, appearances and the settings shared by the bands.</summary>
    Public Class UltraGridLayout
        Private mGrid As UltraGrid
        Private ReadOnly mBands As BandsCollection
        Private ReadOnly mOverride As New UltraGridOverride()
        Private ReadOnly mAppearances As New AppearancesCollection()
        Private mAppearance As New Appearance()
        Private mViewStyleBand As ViewStyleBand
        Private mAutoFitStyle As AutoFitStyle
        Private mCaptionVisible As DefaultableBoolean
        Private ReadOnly mGroupByBox As New GroupByBox()
        Private ReadOnly mAddNewBox As New AddNewBox()
        Private ReadOnly mValueLists As New ValueListsCollection()

        Public Sub New()
            mBands = New BandsCollection(Me)
        End Sub

        ''' <summary>A detached layout with a key (a saved look to copy into grids).</summary>
        Public Sub New(ByVal key As String)
            Me.New()
            Me.Key = key
        End Sub

        Friend Sub New(ByVal grid As UltraGrid)
            Me.New()
            mGrid = grid
            mOverride.Grid = grid
            mBands.EnsureRootBand()
        End Sub

        ''' <summary>The grid the layout belongs to (Nothing for a detached copy).</summary>
        Public ReadOnly Property Grid As UltraGrid
            Get
                Return mGrid
            End Get
        End Property

        Public ReadOnly Property Bands As BandsCollection
            Get
                Return mBands
            End Get
        End Property

        ''' <summary>The designers hand their bands (with their columns) in here before data is bound.</summary>
        Public ReadOnly Property BandsSerializer As BandsCollection
            Get
                Return mBands
            End Get
        End Property

        Public ReadOnly Property Override As UltraGridOverride
            Get
                Return mOverride
            End Get
        End Property

        Public ReadOnly Property Appearances As AppearancesCollection
            Get
                Return mAppearances
            End Get
        End Property

        Public ReadOnly Property ValueLists As ValueListsCollection
            Get
                Return mValueLists
            End Get
        End Property

        Public Property Appearance As Appearance
            Get
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = If(value, New Appearance())
                If Grid IsNot Nothing Then Grid.ApplyOverride()
            End Set
        End Property

        Public ReadOnly Property GroupByBox As GroupByBox
            Get
                Return mGroupByBox
            End Get
        End Property

        Public ReadOnly Property AddNewBox As AddNewBox
            Get
                Return mAddNewBox
            End Get
        End Property

        Public Property ViewStyleBand As ViewStyleBand
            Get
                Return mViewStyleBand
            End Get
            Set(ByVal value As ViewStyleBand)
                mViewStyleBand = value
                mGroupByBox.Hidden = (value <> ViewStyleBand.OutlookGroupBy)
            End Set
        End Property

        Public Property AutoFitStyle As AutoFitStyle
            Get
                Return mAutoFitStyle
            End Get
            Set(ByVal value As AutoFitStyle)
                mAutoFitStyle = value
                If Grid IsNot Nothing Then Grid.ApplyAutoFit()
            End Set
        End Property

        Public Property CaptionVisible As DefaultableBoolean
            Get
                Return mCaptionVisible
            End Get
            Set(ByVal value As DefaultableBoolean)
                mCaptionVisible = value
            End Set
        End Property

        Public Property ViewStyle As ViewStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property BorderStyleCaption As UIElementBorderStyle
        Public Property CaptionAppearance As New Appearance()
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property RowConnectorColor As Color
        Public Property InterBandSpacing As Integer
        Public Property ScrollStyle As ScrollStyle
        Public Property ScrollBounds As ScrollBounds
        Public Property MaxRowScrollRegions As Integer
        Public Property MaxColScrollRegions As Integer
        Public Property UseFixedHeaders As Boolean
        Public Property FilterDropDownButtonImageActive As Image
        Public Property FixedRowOnImage As Image
        Public Property FixedRowOffImage As Image
        Public Property FixedHeaderOnImage As Image
        Public Property FixedHeaderOffImage As Image
        Public Property ScrollBarLook As Object
        Public Property PriorityScrolling As Boolean
        Public Property LoadStyle As LoadStyle
        Public Property TabNavigation As Integer
        Public Property EmptyRowSettings As Object
        Public Property Key As String

        ''' <summary>The grid's element under the pointer (see UltraGrid).</summary>
        Public ReadOnly Property UIElement As UltraGridUIElement
            Get
                If Grid Is Nothing Then Return Nothing
                Return Grid.MainUIElement
            End Get
        End Property

        ''' <summary>The top-level rows of the grid.</summary>
        Public ReadOnly Property Rows As RowsCollection
            Get
                If Grid Is Nothing Then Return Nothing
                Return Grid.Rows
            End Get
        End Property

        Public Sub RefreshFilters()
            If Grid IsNot Nothing Then Grid.ApplyFilters()
        End Sub

        ''' <summary>
        ''' The includeHeader argument is dropped here, so it has no effect on the width, unlike
        ''' Infragistics, where it decides whether the header caption counts toward the size.
        ''' </summary>
        Public Sub PerformAutoResizeColumns(ByVal sizeHiddenColumns As Boolean, ByVal autoSizeType As PerformAutoSizeType, ByVal includeHeader As Boolean)
            PerformAutoResizeColumns(sizeHiddenColumns, autoSizeType)
        End Sub

        Public Sub PerformAutoResizeColumns(ByVal sizeHiddenColumns As Boolean, ByVal autoSizeType As PerformAutoSizeType)
            For Each b As UltraGridBand In mBands
                For Each c As UltraGridColumn In b.Columns
                    If sizeHiddenColumns OrElse Not c.Hidden Then c.PerformAutoResize(autoSizeType)
                Next
            Next
        End Sub

        ''' <summary>A copy of the column settings (order, width, visibility, captions, sorting).</summary>
        Public Function Clone() As UltraGridLayout
            Return Clone(PropertyCategories.All)
        End Function

        ''' <summary>
        ''' Here the copy holds only what SaveAsXml writes (view style, column order, width,
        ''' visibility, caption, format and sorting), and the categories argument has no effect. In
        ''' Infragistics, Clone copies the layout's properties in the chosen categories, including
        ''' appearances and overrides.
        ''' </summary>
        Public Function Clone(ByVal categories As PropertyCategories) As UltraGridLayout
            Dim ms As New MemoryStream()
            SaveAsXml(ms, categories)
            ms.Position = 0
            Dim l As New UltraGridLayout()
            l.LoadFromXml(ms, categories)
            Return l
        End Function

        ''' <summary>Takes the column settings of another layout (by band and column key).</summary>
        Public Sub CopyFrom(ByVal source As UltraGridLayout)
            CopyFrom(source, PropertyCategories.All)
        End Sub

        Public Sub CopyFrom(ByVal source As UltraGridLayout, ByVal categories As PropertyCategories)
            If source Is Nothing Then Return
            Dim ms As New MemoryStream()
            source.SaveAsXml(ms, categories)
            ms.Position = 0
            LoadFromXml(ms, categories)
        End Sub

#Region "Layout files"
        Public Sub SaveAsXml(ByVal stream As Stream)
            SaveAsXml(stream, PropertyCategories.All)
        End Sub

        Public Sub SaveAsXml(ByVal fileName As String)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                SaveAsXml(fs, PropertyCategories.All)
            End Using
        End Sub

        Public Sub SaveAsXml(ByVal fileName As String, ByVal categories As PropertyCategories)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                SaveAsXml(fs, categories)
            End Using
        End Sub

        ''' <summary>Writes the bands with their columns' order, width, visibility, caption and sorting.</summary>
        Public Sub SaveAsXml(ByVal stream As Stream, ByVal categories As PropertyCategories)
            ' The categories argument is ignored in this stub, which writes the same few column
            ' settings every time. In Infragistics, it chooses which property categories of the
            ' whole layout are saved. Files written here are therefore in this stub's own format.
            If Grid IsNot Nothing Then Grid.ReadBackColumnState()
            Dim settings As New XmlWriterSettings()
            settings.Indent = True
            settings.CloseOutput = False
            Using w As XmlWriter = XmlWriter.Create(stream, settings)
                w.WriteStartElement("GridLayout")
                w.WriteAttributeString("ViewStyleBand", CInt(mViewStyleBand).ToString())
                For Each b As UltraGridBand In mBands
                    w.WriteStartElement("Band")
                    w.WriteAttributeString("Key", If(b.Key, ""))
                    For Each c As UltraGridColumn In b.Columns
                        w.WriteStartElement("Column")
                        w.WriteAttributeString("Key", c.Key)
                        w.WriteAttributeString("VisiblePosition", c.Header.VisiblePosition.ToString())
                        w.WriteAttributeString("Width", c.Width.ToString())
                        w.WriteAttributeString("Hidden", If(c.Hidden, "1", "0"))
                        w.WriteAttributeString("Caption", If(c.Header.Caption, ""))
                        w.WriteAttributeString("Format", If(c.Format, ""))
                        w.WriteEndElement()
                    Next
                    For Each c As UltraGridColumn In b.SortedColumns
                        w.WriteStartElement("Sorted")
                        w.WriteAttributeString("Key", c.Key)
                        w.WriteAttributeString("Descending", If(c.SortIndicator = SortIndicator.Descending, "1", "0"))
                        w.WriteAttributeString("GroupBy", If(c.IsGroupByColumn, "1", "0"))
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        Public Sub LoadFromXml(ByVal stream As Stream)
            LoadFromXml(stream, PropertyCategories.All)
        End Sub

        Public Sub LoadFromXml(ByVal fileName As String)
            LoadFromXml(fileName, PropertyCategories.All)
        End Sub

        Public Sub LoadFromXml(ByVal fileName As String, ByVal categories As PropertyCategories)
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                LoadFromXml(fs, categories)
            End Using
        End Sub

        ''' <summary>Reads a file written by SaveAsXml. Columns are matched by key; columns the
        ''' file does not name keep their settings; bands the grid does not have are created.</summary>
        Public Sub LoadFromXml(ByVal stream As Stream, ByVal categories As PropertyCategories)
            ' The categories argument is ignored here; every column setting found in the file is
            ' applied. This reads only the format SaveAsXml writes above, not the layout files
            ' Infragistics itself writes. Infragistics restores the layout properties of the
            ' chosen categories.
            Dim doc As New XmlDocument()
            doc.Load(stream)
            Dim root As XmlElement = doc.DocumentElement
            If root Is Nothing OrElse root.Name <> "GridLayout" Then Throw New InvalidDataException("Not a grid layout file.")
            Dim vs As String = root.GetAttribute("ViewStyleBand")
            If vs <> "" Then ViewStyleBand = CType(CInt(vs), ViewStyleBand)
            Dim bandIndex As Integer = 0
            For Each bn As XmlElement In root.SelectNodes("Band")
                Dim key As String = bn.GetAttribute("Key")
                Dim b As UltraGridBand = Nothing
                If mBands.Exists(key) Then
                    b = mBands(key)
                ElseIf bandIndex < mBands.Count Then
                    b = mBands(bandIndex)
                Else
                    b = New UltraGridBand(key, bandIndex - 1)
                    mBands.Add(b)
                End If
                For Each cn As XmlElement In bn.SelectNodes("Column")
                    Dim ck As String = cn.GetAttribute("Key")
                    Dim c As UltraGridColumn
                    If b.Columns.Exists(ck) Then
                        c = b.Columns(ck)
                    Else
                        c = New UltraGridColumn(ck)
                        b.Columns.Add(c)
                    End If
                    c.Header.SetVisiblePositionSilently(CInt(cn.GetAttribute("VisiblePosition")))
                    c.Width = CInt(cn.GetAttribute("Width"))
                    c.Hidden = (cn.GetAttribute("Hidden") = "1")
                    If cn.HasAttribute("Caption") Then c.Header.Caption = cn.GetAttribute("Caption")
                    If cn.HasAttribute("Format") AndAlso cn.GetAttribute("Format") <> "" Then c.Format = cn.GetAttribute("Format")
                Next
                Dim sorted As XmlNodeList = bn.SelectNodes("Sorted")
                b.SortedColumns.Clear()
                For Each sn As XmlElement In sorted
                    Dim ck As String = sn.GetAttribute("Key")
                    If b.Columns.Exists(ck) Then b.SortedColumns.Add(b.Columns(ck), sn.GetAttribute("Descending") = "1", sn.GetAttribute("GroupBy") = "1")
                Next
                bandIndex += 1
            Next
            If Grid IsNot Nothing Then Grid.ApplyAllColumns()
        End Sub
#End Region
    End Class

    Public Class GroupByBox
        Public Property Hidden As Boolean = True
        Public Property Appearance As New Appearance()
        Public Property PromptAppearance As New Appearance()
        Public Property BandLabelAppearance As New Appearance()
        Public Property ButtonConnectorColor As Color
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonBorderStyle As UIElementBorderStyle
        Public Property Style As GroupByBoxStyle
        Public Property Prompt As String = ""
    End Class

    Public Class AddNewBox
        Public Property Hidden As Boolean = True
        Public Property Appearance As New Appearance()
        Public Property ButtonAppearance As New Appearance()
        Public Property ButtonConnectorColor As Color
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property Prompt As String = ""
    End Class

    Public Class ValueListsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueList)

        Public Overloads Function Add(ByVal key As String) As ValueList
            Dim v As New ValueList(key)
            MyBase.Add(v)
            Return v
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ValueList
            Get
                For Each v As ValueList In Me
                    If String.Equals(v.Key, key, StringComparison.OrdinalIgnoreCase) Then Return v
                Next
                Return Nothing
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Item(key) IsNot Nothing
        End Function
    End Class

    ''' <summary>The bands of a layout; band 0 is the root list, the others child relations.</summary>
    Public Class BandsCollection
        Implements IEnumerable
        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mList As New List(Of UltraGridBand)

        Friend Sub New(ByVal layout As UltraGridLayout)
            mLayout = layout
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
            Get
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridBand
            Get
                For Each b As UltraGridBand In mList
                    If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return b
                Next
                Throw New ArgumentException("Band '" & key & "' does not exist.")
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            For Each b As UltraGridBand In mList
                If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Public Function Add(ByVal band As UltraGridBand) As Integer
            ' A designer's band takes the place of the band of the same level (the empty root band
            ' the grid starts with, or the one made from data already bound).
            Dim pos As Integer = -1
            If band.ParentBandIndex < 0 AndAlso mList.Count > 0 AndAlso (mList(0).IsPlaceholder OrElse (mLayout.Grid IsNot Nothing AndAlso mLayout.Grid.IsBound)) Then
                pos = 0
            ElseIf band.ParentBandIndex >= 0 Then
                For i As Integer = 1 To mList.Count - 1
                    If String.Equals(mList(i).Key, band.Key, StringComparison.OrdinalIgnoreCase) Then pos = i
                Next
            End If
            band.Layout = mLayout
            If pos >= 0 Then
                band.SetIndex(pos)
                mList(pos) = band
                If pos = 0 AndAlso mList.Count = 1 AndAlso band.Key = "" Then band.IsPlaceholder = False
            Else
                band.SetIndex(mList.Count)
                mList.Add(band)
            End If
            ' A grid already bound takes the band's columns onto its data.
            If mLayout.Grid IsNot Nothing AndAlso mLayout.Grid.IsBound AndAlso Not mLayout.Grid.Initializing Then mLayout.Grid.DataBind()
            Return band.Index
        End Function

        ''' <summary>Adds a band at the end (the grid building its bands from the data).</summary>
        Friend Sub Append(ByVal band As UltraGridBand)
            band.Layout = mLayout
            band.SetIndex(mList.Count)
            mList.Add(band)
        End Sub

        ''' <summary>A grid always has band 0, even before it is bound.</summary>
        Friend Sub EnsureRootBand()
            If mList.Count > 0 Then Return
            Dim b As New UltraGridBand("", -1)
            b.IsPlaceholder = True
            b.Layout = mLayout
            b.SetIndex(0)
            mList.Add(b)
        End Sub

        Friend Sub Clear()
            mList.Clear()
            EnsureRootBand()
        End Sub

        Friend Sub RemoveFrom(ByVal index As Integer)
            While mList.Count > index
                mList.RemoveAt(mList.Count - 1)
            End While
        End Sub

        Public Function GetEnumerator() As BandEnumerator
            Return New BandEnumerator(mList.ToArray())
        End Function

        Private Function GetEnumeratorCore() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Walks a snapshot of items with a typed Current.</summary>
    Public MustInherit Class GridEnumeratorBase(Of T)
        Implements IEnumerator
        Private ReadOnly mItems As T()
        Private mPos As Integer = -1

        Protected Sub New(ByVal items As T())
            mItems = items
        End Sub

        Public ReadOnly Property Current As T
            Get
                Return mItems(mPos)
            End Get
        End Property

        Private ReadOnly Property CurrentCore As Object Implements IEnumerator.Current
            Get
                Return mItems(mPos)
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            mPos += 1
            Return mPos < mItems.Length
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            mPos = -1
        End Sub
    End Class

    Public Class BandEnumerator
        Inherits GridEnumeratorBase(Of UltraGridBand)
        Friend Sub New(ByVal items As UltraGridBand())
            MyBase.New(items)
        End Sub
    End Class

    Public Class ColumnEnumerator
        Inherits GridEnumeratorBase(Of UltraGridColumn)
        Friend Sub New(ByVal items As UltraGridColumn())
            MyBase.New(items)
        End Sub
    End Class

    ''' <summary>A named group of columns under a common header.</summary>
    Public Class UltraGridGroup
        Private ReadOnly mKey As String
        Private ReadOnly mHeader As New ColumnHeader()
        Friend Band As UltraGridBand

        Public Sub New(ByVal key As String)
            mKey = key
            mHeader.SetCaptionSilently(key)
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        Public ReadOnly Property Header As ColumnHeader
            Get
                Return mHeader
            End Get
        End Property

        ''' <summary>The band's columns placed in this group.</summary>
        Public ReadOnly Property Columns As UltraGridColumn()
            Get
                If Band Is Nothing Then Return New UltraGridColumn() {}
                Return Band.Columns.List.Where(Function(c) c.Group Is Me).ToArray()
            End Get
        End Property

        Public Property Hidden As Boolean
        Public Property Width As Integer

        Public Overrides Function ToString() As String
            Return mKey
        End Function
    End Class

    Public Class GroupsCollection
        Implements IEnumerable
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mList As New List(Of UltraGridGroup)

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridGroup
            Get
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridGroup
            Get
                For Each g As UltraGridGroup In mList
                    If String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase) Then Return g
                Next
                Throw New ArgumentException("Key not found: " & key, "key")
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            For Each g As UltraGridGroup In mList
                If String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Public Function Add(ByVal key As String) As UltraGridGroup
            Return Add(key, key)
        End Function

        Public Function Add(ByVal key As String, ByVal caption As String) As UltraGridGroup
            If Exists(key) Then Throw New ArgumentException("Key already exists: " & key, "key")
            Dim g As New UltraGridGroup(key)
            g.Header.Caption = caption
            g.Band = mBand
            mList.Add(g)
            Return g
        End Function

        Public Sub Clear()
            For Each c As UltraGridColumn In mBand.Columns
                c.Group = Nothing
            Next
            mList.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>One level of the data: the columns of a list (band 0) or of a child relation.</summary>
    Public Class UltraGridBand
        Private mKey As String
        Private ReadOnly mColumns As ColumnsCollection
        Private ReadOnly mSummaries As SummarySettingsCollection
        Private ReadOnly mSortedColumns As SortedColumnsCollection
        Private ReadOnly mColumnFilters As ColumnFiltersCollection
        ''' <summary>
        ''' A band's override never gets a grid assigned in this stub, so its Changed call does
        ''' nothing and its settings are only stored. In Infragistics, a band's override takes
        ''' precedence over the layout's override for that band.
        ''' </summary>
        Private ReadOnly mOverride As New UltraGridOverride()
        Private mHidden As Boolean
        Private mColHeadersVisible As Boolean = True
        Friend ParentBandIndex As Integer = -1
        Private mLayoutRef As UltraGridLayout
        Private mIndex As Integer
        Private mGroups As GroupsCollection
        Private ReadOnly mCardSettings As New CardSettings()

        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
            mKey = key
            ParentBandIndex = parentIndex
            mColumns = New ColumnsCollection(Me)
            mSummaries = New SummarySettingsCollection(Me)
            mSortedColumns = New SortedColumnsCollection(Me)
            mColumnFilters = New ColumnFiltersCollection(Me)
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        Friend Sub SetKey(ByVal key As String)
            mKey = key
            IsPlaceholder = False
        End Sub

        Friend IsPlaceholder As Boolean

        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property Summaries As SummarySettingsCollection
            Get
                Return mSummaries
            End Get
        End Property

        Public ReadOnly Property SortedColumns As SortedColumnsCollection
            Get
                Return mSortedColumns
            End Get
        End Property

        Public ReadOnly Property ColumnFilters As ColumnFiltersCollection
            Get
                Return mColumnFilters
            End Get
        End Property

        Public ReadOnly Property Override As UltraGridOverride
            Get
                Return mOverride
            End Get
        End Property

        Public ReadOnly Property ParentBand As UltraGridBand
            Get
                If Layout Is Nothing OrElse ParentBandIndex < 0 OrElse ParentBandIndex >= Layout.Bands.Count Then Return Nothing
                Return Layout.Bands(ParentBandIndex)
            End Get
        End Property

        ''' <summary>The layout's position of this band (0 for the root list).</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return mIndex
            End Get
        End Property

        ''' <summary>The layout holding the band.</summary>
        Public Property Layout As UltraGridLayout
            Get
                Return mLayoutRef
            End Get
            Friend Set(ByVal value As UltraGridLayout)
                mLayoutRef = value
            End Set
        End Property

        Public ReadOnly Property Groups As GroupsCollection
            Get
                If mGroups Is Nothing Then mGroups = New GroupsCollection(Me)
                Return mGroups
            End Get
        End Property

        Friend Sub SetIndex(ByVal value As Integer)
            mIndex = value
        End Sub

        Public ReadOnly Property CardSettings As CardSettings
            Get
                Return mCardSettings
            End Get
        End Property

        Public Property AutoPreviewMaxLines As Integer = 3
        Public Property AutoPreviewIndentation As Integer

        ''' <summary>Adds a new item to the band's list (band 0: the grid's list) and returns its row.</summary>
        Public Function AddNew() As UltraGridRow
            ' Only band 0 of a bound grid can add a row here; any other band throws. Infragistics
            ' also adds rows to child bands, under the active parent row.
            If Grid Is Nothing OrElse mIndex <> 0 Then Throw New NotSupportedException("Only the root band of a bound grid takes new rows.")
            Dim r As UltraGridRow = Grid.Rows.Add()
            If r IsNot Nothing Then r.Activate()
            Return r
        End Function

        ''' <summary>
        ''' Hidden is only stored in this stub and nothing hides the band's rows, whereas setting it
        ''' in Infragistics hides the band.
        ''' </summary>
        Public Property Hidden As Boolean
            Get
                Return mHidden
            End Get
            Set(ByVal value As Boolean)
                mHidden = value
            End Set
        End Property

        Public Property ColHeadersVisible As Boolean
            Get
                Return mColHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                mColHeadersVisible = value
                If Grid IsNot Nothing AndAlso Index = 0 Then Grid.ColumnHeadersVisible = value
            End Set
        End Property

        Friend ReadOnly Property Grid As UltraGrid
            Get
                If Layout Is Nothing Then Return Nothing
                Return Layout.Grid
            End Get
        End Property

        Public Property ColHeaderLines As Integer = 1
        Public Property IndentationGroupByRow As Integer
        Public Property Indentation As Integer
        Public Property RowLayoutStyle As RowLayoutStyle
        Public Property CardView As Boolean
        Public Property HeaderVisible As Boolean
        Public Property AutoPreviewEnabled As Boolean
        Public Property AutoPreviewField As String = ""
        Public Property Header As New ColumnHeader()
        Public Property SummaryFooterCaption As String = ""
        Public Property GroupHeadersVisible As Boolean
        Public Property UseRowLayout As Boolean
        Public Property AddButtonCaption As String = ""

        Public Sub PerformAutoResizeColumns(ByVal sizeHiddenColumns As Boolean, ByVal autoSizeType As PerformAutoSizeType)
            For Each c As UltraGridColumn In mColumns
                If sizeHiddenColumns OrElse Not c.Hidden Then c.PerformAutoResize(autoSizeType)
            Next
        End Sub

        Public Overrides Function ToString() As String
            Return mKey
        End Function
    End Class

    ''' <summary>The columns of a band, by position or key (keys match case-insensitively).</summary>
    Public Class ColumnsCollection
        Implements IEnumerable
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mList As New List(Of UltraGridColumn)

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Public ReadOnly Property Band As UltraGridBand
            Get
                Return mBand
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridColumn
            Get
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, "key")
                Return c
            End Get
        End Property

        Friend Function Find(ByVal key As String) As UltraGridColumn
            For Each c As UltraGridColumn In mList
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function Exists(ByVal key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Public Function IndexOf(ByVal key As String) As Integer
            Return mList.IndexOf(Find(key))
        End Function

        Public Function IndexOf(ByVal column As UltraGridColumn) As Integer
            Return mList.IndexOf(column)
        End Function

        Public Function Add(ByVal column As UltraGridColumn) As Integer
            column.Band = mBand
            If column.Header.VisiblePosition < 0 Then column.Header.VisiblePosition = mList.Count
            mList.Add(column)
            If mBand.Grid IsNot Nothing AndAlso mBand.Index = 0 Then mBand.Grid.AddGridColumn(column)
            Return mList.Count - 1
        End Function

        ''' <summary>Adds an unbound column (its values live in the grid, not in the data).</summary>
        Public Function Add(ByVal key As String) As UltraGridColumn
            Return Add(key, key)
        End Function

        Public Function Add(ByVal key As String, ByVal caption As String) As UltraGridColumn
            Dim c As New UltraGridColumn(key)
            c.Header.Caption = caption
            c.IsUnbound = True
            Add(c)
            Return c
        End Function

        Public Sub AddRange(ByVal columns As Object())
            For Each c As UltraGridColumn In columns
                Add(c)
            Next
        End Sub

        Public Sub Remove(ByVal key As String)
            Dim c As UltraGridColumn = Find(key)
            If c IsNot Nothing Then Remove(c)
        End Sub

        Public Sub Remove(ByVal column As UltraGridColumn)
            If mList.Remove(column) AndAlso mBand.Grid IsNot Nothing AndAlso mBand.Index = 0 Then mBand.Grid.RemoveGridColumn(column)
        End Sub

        Public Sub ClearUnbound()
            For Each c As UltraGridColumn In mList.ToArray()
                If c.IsUnbound Then Remove(c)
            Next
        End Sub

        Friend Sub Insert(ByVal index As Integer, ByVal column As UltraGridColumn)
            column.Band = mBand
            mList.Insert(index, column)
        End Sub

        Friend Sub RemoveSilently(ByVal column As UltraGridColumn)
            mList.Remove(column)
        End Sub

        Friend ReadOnly Property List As List(Of UltraGridColumn)
            Get
                Return mList
            End Get
        End Property

        Public Function GetEnumerator() As ColumnEnumerator
            Return New ColumnEnumerator(mList.ToArray())
        End Function

        Private Function GetEnumeratorCore() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>The header of a column: caption, position among the visible columns.</summary>
    Public Class ColumnHeader
        Friend Column As UltraGridColumn
        Private mCaption As String
        Private mVisiblePosition As Integer = -1
        Private mAppearance As New Appearance()

        Public Property Caption As String
            Get
                If mCaption Is Nothing AndAlso Column IsNot Nothing Then Return Column.Key
                Return If(mCaption, "")
            End Get
            Set(ByVal value As String)
                mCaption = value
                If Column IsNot Nothing Then Column.Apply()
            End Set
        End Property

        Public Property VisiblePosition As Integer
            Get
                Return mVisiblePosition
            End Get
            Set(ByVal value As Integer)
                If Column IsNot Nothing AndAlso Column.Band IsNot Nothing Then
                    ' Moving a column of a band: it takes the position, the others close up behind it.
                    Dim ordered As List(Of UltraGridColumn) = Column.Band.Columns.List.Where(Function(c) c IsNot Column).
                        OrderBy(Function(c) If(c.Header.mVisiblePosition < 0, Integer.MaxValue, c.Header.mVisiblePosition)).ToList()
                    ordered.Insert(Math.Max(0, Math.Min(value, ordered.Count)), Column)
                    For i As Integer = 0 To ordered.Count - 1
                        ordered(i).Header.mVisiblePosition = i
                    Next
                    Column.ApplyOrder()
                Else
                    mVisiblePosition = value
                End If
            End Set
        End Property

        Friend Sub SetCaptionSilently(ByVal value As String)
            mCaption = value
        End Sub

        Friend Sub SetVisiblePositionSilently(ByVal value As Integer)
            mVisiblePosition = value
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = If(value, New Appearance())
                If Column IsNot Nothing Then Column.Apply()
            End Set
        End Property

        Public Property ToolTipText As String = ""
        Public Property Fixed As Boolean
        Public Property FixedHeaderIndicator As FixedHeaderIndicator
        Public Property TextOrientation As Object
        Public Property Enabled As Boolean = True
        Public Property ExclusiveColScrollRegion As Object

        Public ReadOnly Property Band As UltraGridBand
            Get
                If Column Is Nothing Then Return Nothing
                Return Column.Band
            End Get
        End Property
    End Class

    ''' <summary>Where a column sits in a row layout (kept for the designers).</summary>
    Public Class RowLayoutColumnInfo
        Public Property OriginX As Integer
        Public Property OriginY As Integer
        Public Property SpanX As Integer
        Public Property SpanY As Integer
        Public Property PreferredCellSize As Size
        Public Property PreferredLabelSize As Size
        Public Property MinimumCellSize As Size
        Public Property MinimumLabelSize As Size
        Public Property LabelPosition As LabelPosition
        Public Property LabelSpan As Integer
        Public Property ParentGroup As Object
        Public Property AllowCellSizing As RowLayoutSizing
        Public Property AllowLabelSizing As RowLayoutSizing
        Public Property WeightX As Single
        Public Property WeightY As Single
    End Class

    ''' <summary>A column of a band: a property of the bound list or an unbound column.</summary>
    Public Class UltraGridColumn
        Private ReadOnly mKey As String
        Private ReadOnly mHeader As New ColumnHeader()
        Private mHidden As Boolean
        Private mWidth As Integer = 100
        Private mFormat As String
        Private mCellActivation As Activation = Activation.AllowEdit
        Private mStyle As ColumnStyle
        Private mValueList As Object
        Private mCellAppearance As New Appearance()
        Private mSortIndicator As SortIndicator = SortIndicator.None
        Private mNullText As String
        Friend Band As UltraGridBand
        Friend Descriptor As PropertyDescriptor
        Friend IsUnbound As Boolean
        Friend IsGroupBy As Boolean
        Friend DataTypeValue As Type

        Public Sub New(ByVal key As String)
            mKey = key
            mHeader.Column = Me
        End Sub

        Public Sub New(ByVal key As String, ByVal index As Integer)
            Me.New(key)
        End Sub

        Public Sub New(ByVal key As String, ByVal index As Integer, ByVal valueList As Object)
            Me.New(key)
            mValueList = valueList
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        Public ReadOnly Property Header As ColumnHeader
            Get
                Return mHeader
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                If Band Is Nothing Then Return -1
                Return Band.Columns.IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property Layout As UltraGridLayout
            Get
                If Band Is Nothing Then Return Nothing
                Return Band.Layout
            End Get
        End Property

        Friend ReadOnly Property Grid As UltraGrid
            Get
                If Band Is Nothing Then Return Nothing
                Return Band.Grid
            End Get
        End Property

        ''' <summary>The type of the bound property (String for unbound columns without one).</summary>
        Public Property DataType As Type
            Get
                If DataTypeValue IsNot Nothing Then Return DataTypeValue
                If Descriptor IsNot Nothing Then Return Descriptor.PropertyType
                Return GetType(String)
            End Get
            Set(ByVal value As Type)
                DataTypeValue = value
            End Set
        End Property

        Public ReadOnly Property IsBound As Boolean
            Get
                Return Descriptor IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property IsGroupByColumn As Boolean
            Get
                Return IsGroupBy
            End Get
        End Property

        Public Property Hidden As Boolean
            Get
                Return mHidden
            End Get
            Set(ByVal value As Boolean)
                mHidden = value
                Apply()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Dim dc As DataGridViewColumn = GridColumn()
                If dc IsNot Nothing Then mWidth = dc.Width
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = Math.Max(value, 2)
                Apply()
            End Set
        End Property

        Friend ReadOnly Property StoredWidth As Integer
            Get
                Return mWidth
            End Get
        End Property

        Friend Sub SetWidthSilently(ByVal value As Integer)
            mWidth = value
        End Sub

        Public Property Format As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = value
                Apply()
            End Set
        End Property

        Public Property CellActivation As Activation
            Get
                Return mCellActivation
            End Get
            Set(ByVal value As Activation)
                mCellActivation = value
                Apply()
            End Set
        End Property

        Public Property Style As ColumnStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As ColumnStyle)
                mStyle = value
                If Grid IsNot Nothing AndAlso Band.Index = 0 Then Grid.RebuildGridColumn(Me)
            End Set
        End Property

        ''' <summary>A ValueList (or any IValueList-like list) giving the text shown for each stored value.</summary>
        Public Property ValueList As Object
            Get
                Return mValueList
            End Get
            Set(ByVal value As Object)
                mValueList = value
                If Grid IsNot Nothing Then Grid.Invalidate()
            End Set
        End Property

        Public Property CellAppearance As Appearance
            Get
                Return mCellAppearance
            End Get
            Set(ByVal value As Appearance)
                mCellAppearance = If(value, New Appearance())
                Apply()
            End Set
        End Property

        Public Property SortIndicator As SortIndicator
            Get
                Return mSortIndicator
            End Get
            Set(ByVal value As SortIndicator)
                If value = mSortIndicator Then Return
                mSortIndicator = value
                If Band IsNot Nothing Then
                    If value = SortIndicator.Ascending OrElse value = SortIndicator.Descending Then
                        If Not Band.SortedColumns.Contains(Me) Then Band.SortedColumns.AddInternal(Me)
                    Else
                        Band.SortedColumns.RemoveInternal(Me)
                    End If
                    If Grid IsNot Nothing Then Grid.ApplySort()
                End If
            End Set
        End Property

        Friend Sub SetSortIndicatorSilently(ByVal value As SortIndicator)
            mSortIndicator = value
        End Sub

        Public Property NullText As String
            Get
                Return mNullText
            End Get
            Set(ByVal value As String)
                mNullText = value
                Apply()
            End Set
        End Property

        Public Property CellMultiLine As DefaultableBoolean
        Public Property Nullable As Nullable
        Public Property FormatInfo As IFormatProvider
        Public Property MaskInput As String
        Public Property MaskDisplayMode As Object
        Public Property MaskDataMode As Object
        Public Property MinWidth As Integer
        Public Property MaxWidth As Integer
        Public Property MaxLength As Integer
        Public Property AutoSizeMode As ColumnAutoSizeMode
        Public Property CellClickAction As CellClickAction
        Public Property DefaultCellValue As Object
        Public Property ButtonDisplayStyle As ButtonDisplayStyle
        Public Property TabStop As Boolean = True
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowGroupBy As DefaultableBoolean
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property EditorComponent As Object
        Public Property Editor As Object
        Public Property CellButtonAppearance As New Appearance()
        Public Property CellDisplayStyle As CellDisplayStyle
        Public Property ExcludeFromColumnChooser As Object
        Public Property RowLayoutColumnInfo As New RowLayoutColumnInfo()
        Public Property Tag As Object
        Public Property SortComparer As IComparer
        Public Property AutoCompleteMode As Object
        Public Property VertScrollBar As Boolean
        Public Property FilterOperandStyle As FilterOperandStyle
        Public Property FilterOperatorDefaultValue As FilterOperatorDefaultValue
        Public Property FilterComparisonType As FilterComparisonType
        Public Property InvalidValueBehavior As Object
        Public Property ProportionalResize As Boolean
        Public Property LockedWidth As Boolean
        Public Property IgnoreMultiCellOperation As DefaultableBoolean
        Public Property Formula As String
        Public Property GroupByMode As Object
        Public Property MergedCellStyle As Object
        Public Property PromptChar As Char
        Public Property SupportDataErrorInfo As Object
        Public Property TabIndex As Integer
        Public Property UseEditorMaskSettings As Boolean
        Public Property ColSpan As Short = 1
        ''' <summary>The column group the column is shown under (Nothing: none).</summary>
        Public Property Group As UltraGridGroup
        Public Property Level As Integer

        ''' <summary>Sizes the column to the widest text of its header and (visible) cells.</summary>
        Public Sub PerformAutoResize()
            PerformAutoResize(PerformAutoSizeType.VisibleRows)
        End Sub

        Public Sub PerformAutoResize(ByVal autoSizeType As PerformAutoSizeType)
            Dim g As UltraGrid = Grid
            Dim dc As DataGridViewColumn = GridColumn()
            If g Is Nothing OrElse dc Is Nothing Then Return
            Try
                Dim w As Integer = dc.GetPreferredWidth(If(autoSizeType = PerformAutoSizeType.AllRowsInBand, DataGridViewAutoSizeColumnMode.AllCells, DataGridViewAutoSizeColumnMode.DisplayedCells), True)
                ' Mono's DataGridView answers its minimum width here: the header's and the cells' texts are measured instead.
                If w <= dc.MinimumWidth Then
                    Dim f As Font = If(dc.InheritedStyle.Font, g.Font)
                    Dim v As DataGridView = g
                    w = TextRenderer.MeasureText(If(dc.HeaderText, ""), If(g.ColumnHeadersDefaultCellStyle.Font, f)).Width + 12
                    Dim all As Boolean = autoSizeType = PerformAutoSizeType.AllRowsInBand
                    Dim first As Integer = If(all, 0, Math.Max(0, v.FirstDisplayedScrollingRowIndex))
                    Dim last As Integer = If(all, v.Rows.Count, Math.Min(v.Rows.Count, first + v.ClientSize.Height \ Math.Max(1, v.RowTemplate.Height) + 1))
                    For i As Integer = first To last - 1
                        w = Math.Max(w, TextRenderer.MeasureText(CStr(If(v.Rows(i).Cells(dc.Index).FormattedValue, "")), f).Width + 8)
                    Next
                End If
                If dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill Then
                    ' ResizeAllColumns: the columns still fill the grid, each in proportion to its content.
                    dc.FillWeight = w
                Else
                    dc.Width = w
                End If
                mWidth = dc.Width
            Catch ex As InvalidOperationException
            End Try
        End Sub

        ''' <summary>
        ''' The row count is ignored here; the column is sized to the visible rows whatever number
        ''' is passed. In Infragistics, the number gives how many rows are measured.
        ''' </summary>
        Public Sub PerformAutoResize(ByVal rows As Integer)
            PerformAutoResize(PerformAutoSizeType.VisibleRows)
        End Sub

        Friend Function GridColumn() As DataGridViewColumn
            Dim g As UltraGrid = Grid
            If g Is Nothing OrElse Band Is Nothing OrElse Band.Index <> 0 Then Return Nothing
            Return g.FindGridColumn(mKey)
        End Function

        Friend Sub Apply()
            Dim g As UltraGrid = Grid
            If g IsNot Nothing AndAlso Band.Index = 0 Then g.ApplyColumn(Me)
            If g IsNot Nothing AndAlso Band.Index > 0 Then g.ChildBandsChanged()
        End Sub

        Friend Sub ApplyOrder()
            Dim g As UltraGrid = Grid
            If g IsNot Nothing AndAlso Band.Index = 0 Then g.ApplyColumnOrder()
        End Sub

        ''' <summary>The display text of a value: the value list's text, or the value in Format.</summary>
        Friend Function FormatValue(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return If(mNullText, "")
            Dim vl As ValueList = TryCast(mValueList, ValueList)
            If vl IsNot Nothing Then
                Dim it As ValueListItem = vl.FindByDataValue(value)
                If it IsNot Nothing Then Return it.DisplayText
            End If
            Dim f As IFormattable = TryCast(value, IFormattable)
            If f IsNot Nothing AndAlso Not String.IsNullOrEmpty(mFormat) Then Return f.ToString(mFormat, FormatInfo)
            Return Convert.ToString(value)
        End Function

        Public Overrides Function ToString() As String
            Return mKey
        End Function
    End Class

    Public Enum Nullable
        Automatic = 0
        Null = 1
        EmptyString = 2
        [Nothing] = 3
        Disallow = 4
    End Enum

    Public Enum AllowRowSummaries
        [Default] = 0
        [False] = 1
        [True] = 2
        SingleSummary = 3
        BasedOnDataType = 4
    End Enum

    Public Enum TipStyle
        [Default] = 0
        Show = 1
        Hide = 2
    End Enum

    ''' <summary>The sort columns of a band, in order; group-by columns first.</summary>
    Public Class SortedColumnsCollection
        Implements IEnumerable
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mList As New List(Of UltraGridColumn)

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridColumn
            Get
                Return mList(index)
            End Get
        End Property

        Public Function Contains(ByVal column As UltraGridColumn) As Boolean
            Return mList.Contains(column)
        End Function

        Public Function Add(ByVal column As UltraGridColumn, ByVal descending As Boolean) As Integer
            Return Add(column, descending, False)
        End Function

        Public Function Add(ByVal column As UltraGridColumn, ByVal descending As Boolean, ByVal groupBy As Boolean) As Integer
            If column Is Nothing Then Throw New ArgumentNullException("column")
            mList.Remove(column)
            column.IsGroupBy = groupBy
            column.SetSortIndicatorSilently(If(descending, SortIndicator.Descending, SortIndicator.Ascending))
            If groupBy Then
                Dim pos As Integer = 0
                While pos < mList.Count AndAlso mList(pos).IsGroupBy
                    pos += 1
                End While
                mList.Insert(pos, column)
            Else
                mList.Add(column)
            End If
            If mBand.Grid IsNot Nothing Then mBand.Grid.ApplySort()
            Return mList.IndexOf(column)
        End Function

        Public Function Add(ByVal key As String, ByVal descending As Boolean) As Integer
            Return Add(mBand.Columns(key), descending, False)
        End Function

        Public Function Add(ByVal key As String, ByVal descending As Boolean, ByVal groupBy As Boolean) As Integer
            Return Add(mBand.Columns(key), descending, groupBy)
        End Function

        Friend Sub AddInternal(ByVal column As UltraGridColumn)
            mList.Add(column)
        End Sub

        Friend Sub RemoveInternal(ByVal column As UltraGridColumn)
            mList.Remove(column)
            column.IsGroupBy = False
        End Sub

        Public Sub Remove(ByVal column As UltraGridColumn)
            RemoveInternal(column)
            column.SetSortIndicatorSilently(SortIndicator.None)
            If mBand.Grid IsNot Nothing Then mBand.Grid.ApplySort()
        End Sub

        Public Sub Clear()
            For Each c As UltraGridColumn In mList
                c.IsGroupBy = False
                c.SetSortIndicatorSilently(SortIndicator.None)
            Next
            mList.Clear()
            If mBand.Grid IsNot Nothing Then mBand.Grid.ApplySort()
        End Sub

        ''' <summary>
        ''' The regroup argument is ignored in this stub; the grid's sort is simply applied again.
        ''' </summary>
        Public Sub RefreshSort(ByVal regroup As Boolean)
            If mBand.Grid IsNot Nothing Then mBand.Grid.ApplySort()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>A summary of one column over the rows of a band (sum, count, ...).</summary>
    Public Class SummarySettings
        Friend Band As UltraGridBand
        Public Property Key As String = ""
        Public Property SummaryType As SummaryType
        Public Property SourceColumn As UltraGridColumn
        Public Property SummaryPosition As SummaryPosition
        Public Property SummaryPositionColumn As UltraGridColumn
        Public Property DisplayFormat As String = "{0}"
        Public Property Appearance As New Appearance()
        Public Property SummaryDisplayArea As SummaryDisplayAreas
        Public Property Hidden As Boolean
        Public Property Lines As Integer = 1
        Public Property ToolTipText As String = ""
        Public Property Tag As Object

        ''' <summary>The value over the rows that pass the filters.</summary>
        Public ReadOnly Property Value As Object
            Get
                If Band Is Nothing OrElse Band.Grid Is Nothing OrElse SourceColumn Is Nothing Then Return Nothing
                Dim vals As New List(Of Object)
                For Each r As UltraGridRow In Band.Grid.Rows.GetFilteredInNonGroupByRows()
                    vals.Add(r.Cells(SourceColumn.Key).Value)
                Next
                Return SummaryCalculator.Calculate(SummaryType, vals)
            End Get
        End Property
    End Class

    Friend NotInheritable Class SummaryCalculator
        Private Sub New()
        End Sub

        Friend Shared Function Calculate(ByVal type As SummaryType, ByVal values As List(Of Object)) As Object
            Dim nums As New List(Of Decimal)
            Dim count As Integer = 0
            For Each v As Object In values
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                count += 1
                Dim d As Decimal
                If Decimal.TryParse(Convert.ToString(v, Globalization.CultureInfo.CurrentCulture), d) Then nums.Add(d)
            Next
            Select Case type
                Case SummaryType.Count
                    Return count
                Case SummaryType.Sum
                    Return nums.Sum()
                Case SummaryType.Average
                    If nums.Count = 0 Then Return 0D
                    Return nums.Average()
                Case SummaryType.Maximum
                    If nums.Count = 0 Then Return Nothing
                    Return nums.Max()
                Case SummaryType.Minimum
                    If nums.Count = 0 Then Return Nothing
                    Return nums.Min()
                Case Else
                    Return Nothing
            End Select
        End Function
    End Class

    Public Class SummarySettingsCollection
        Implements IEnumerable
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mList As New List(Of SummarySettings)

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As SummarySettings
            Get
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As SummarySettings
            Get
                For Each s As SummarySettings In mList
                    If String.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Throw New ArgumentException("Key not found: " & key, "key")
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            For Each s As SummarySettings In mList
                If String.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Public Function Add(ByVal key As String, ByVal summaryType As SummaryType, ByVal sourceColumn As UltraGridColumn, ByVal summaryPosition As SummaryPosition) As SummarySettings
            Dim s As New SummarySettings()
            s.Band = mBand
            s.Key = key
            s.SummaryType = summaryType
            s.SourceColumn = sourceColumn
            s.SummaryPosition = summaryPosition
            s.SummaryPositionColumn = sourceColumn
            mList.Add(s)
            If mBand.Grid IsNot Nothing Then mBand.Grid.UpdateSummaries()
            Return s
        End Function

        Public Function Add(ByVal key As String, ByVal summaryType As SummaryType, ByVal sourceColumn As UltraGridColumn) As SummarySettings
            Return Add(key, summaryType, sourceColumn, SummaryPosition.UseSummaryPositionColumn)
        End Function

        Public Function Add(ByVal summaryType As SummaryType, ByVal sourceColumn As UltraGridColumn, ByVal summaryPosition As SummaryPosition) As SummarySettings
            Return Add("", summaryType, sourceColumn, summaryPosition)
        End Function

        Public Function Add(ByVal summaryType As SummaryType, ByVal sourceColumn As UltraGridColumn) As SummarySettings
            Return Add("", summaryType, sourceColumn, SummaryPosition.UseSummaryPositionColumn)
        End Function

        Public Sub Remove(ByVal s As SummarySettings)
            mList.Remove(s)
            If mBand.Grid IsNot Nothing Then mBand.Grid.UpdateSummaries()
        End Sub

        Public Sub Clear()
            mList.Clear()
            If mBand.Grid IsNot Nothing Then mBand.Grid.UpdateSummaries()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>Conditions on the values of one column; rows that fail them are filtered out.</summary>
    Public Class ColumnFilter
        Friend Owner As ColumnFiltersCollection
        Private ReadOnly mConditions As New FilterConditionsCollection(Me)

        Public Property Column As UltraGridColumn
        Public Property LogicalOperator As FilterLogicalOperator

        Public ReadOnly Property FilterConditions As FilterConditionsCollection
            Get
                Return mConditions
            End Get
        End Property

        Public Sub ClearFilterConditions()
            mConditions.Clear()
        End Sub

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub

        Friend Function Passes(ByVal row As UltraGridRow) As Boolean
            If mConditions.Count = 0 Then Return True
            Dim v As Object = row.Cells(Column.Key).Value
            Dim anyTrue As Boolean = False
            For Each c As FilterCondition In mConditions
                Dim ok As Boolean = c.Matches(v)
                If LogicalOperator = FilterLogicalOperator.And AndAlso Not ok Then Return False
                If ok Then anyTrue = True
            Next
            Return LogicalOperator = FilterLogicalOperator.And OrElse anyTrue
        End Function
    End Class

    Public Enum FilterLogicalOperator
        [And] = 0
        [Or] = 1
    End Enum

    Public Enum FilterComparisionOperator
        Equals = 0
        NotEquals = 1
        LessThan = 2
        LessThanOrEqualTo = 3
        GreaterThan = 4
        GreaterThanOrEqualTo = 5
        [Like] = 6
        Match = 7
        StartsWith = 8
        Contains = 9
        EndsWith = 10
        DoesNotContain = 11
        DoesNotStartWith = 12
        DoesNotEndWith = 13
        NotLike = 14
        Custom = 15
    End Enum

    Public Class FilterCondition
        Public Property CompareValue As Object
        Public Property ComparisionOperator As FilterComparisionOperator

        Public Sub New()
        End Sub

        Public Sub New(ByVal op As FilterComparisionOperator, ByVal compareValue As Object)
            ComparisionOperator = op
            Me.CompareValue = compareValue
        End Sub

        ''' <summary>
        ''' The column argument is dropped, so the condition is not tied to a column. In
        ''' Infragistics, this constructor records the column the condition is for.
        ''' </summary>
        Public Sub New(ByVal column As UltraGridColumn, ByVal op As FilterComparisionOperator, ByVal compareValue As Object)
            Me.New(op, compareValue)
        End Sub

        Friend Function Matches(ByVal value As Object) As Boolean
            Dim s As String = If(value Is Nothing OrElse IsDBNull(value), "", Convert.ToString(value))
            Dim t As String = If(CompareValue Is Nothing OrElse IsDBNull(CompareValue), "", Convert.ToString(CompareValue))
            Dim cmp As Integer
            Dim dv, dc As Decimal
            If Decimal.TryParse(s, dv) AndAlso Decimal.TryParse(t, dc) Then
                cmp = dv.CompareTo(dc)
            ElseIf TypeOf value Is Date AndAlso IsDate(t) Then
                cmp = CDate(value).CompareTo(CDate(t))
            Else
                cmp = String.Compare(s, t, StringComparison.CurrentCultureIgnoreCase)
            End If
            Select Case ComparisionOperator
                Case FilterComparisionOperator.Equals : Return cmp = 0
                Case FilterComparisionOperator.NotEquals : Return cmp <> 0
                Case FilterComparisionOperator.LessThan : Return cmp < 0
                Case FilterComparisionOperator.LessThanOrEqualTo : Return cmp <= 0
                Case FilterComparisionOperator.GreaterThan : Return cmp > 0
                Case FilterComparisionOperator.GreaterThanOrEqualTo : Return cmp >= 0
                Case FilterComparisionOperator.StartsWith : Return s.StartsWith(t, StringComparison.CurrentCultureIgnoreCase)
                Case FilterComparisionOperator.DoesNotStartWith : Return Not s.StartsWith(t, StringComparison.CurrentCultureIgnoreCase)
                Case FilterComparisionOperator.EndsWith : Return s.EndsWith(t, StringComparison.CurrentCultureIgnoreCase)
                Case FilterComparisionOperator.DoesNotEndWith : Return Not s.EndsWith(t, StringComparison.CurrentCultureIgnoreCase)
                Case FilterComparisionOperator.Contains : Return s.IndexOf(t, StringComparison.CurrentCultureIgnoreCase) >= 0
                Case FilterComparisionOperator.DoesNotContain : Return s.IndexOf(t, StringComparison.CurrentCultureIgnoreCase) < 0
                Case FilterComparisionOperator.Like : Return s Like t
                Case FilterComparisionOperator.NotLike : Return Not (s Like t)
                Case FilterComparisionOperator.Match : Return System.Text.RegularExpressions.Regex.IsMatch(s, t)
                ' A Custom operator, or any value not handled above, matches every value in this
                ' stub. In Infragistics, a custom condition is decided by a derived class that
                ' overrides its criteria check.
                Case Else : Return True
            End Select
        End Function
    End Class

    Public Class FilterConditionsCollection
        Implements IEnumerable
        Private ReadOnly mOwner As ColumnFilter
        Private ReadOnly mList As New List(Of FilterCondition)

        Friend Sub New(ByVal owner As ColumnFilter)
            mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FilterCondition
            Get
                Return mList(index)
            End Get
        End Property

        Public Function Add(ByVal op As FilterComparisionOperator, ByVal compareValue As Object) As FilterCondition
            Dim c As New FilterCondition(op, compareValue)
            mList.Add(c)
            mOwner.Changed()
            Return c
        End Function

        Public Function Add(ByVal condition As FilterCondition) As Integer
            mList.Add(condition)
            mOwner.Changed()
            Return mList.Count - 1
        End Function

        Public Sub Clear()
            mList.Clear()
            mOwner.Changed()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class ColumnFiltersCollection
        Implements IEnumerable
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mFilters As New Dictionary(Of String, ColumnFilter)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As ColumnFilter
            Get
                Dim f As ColumnFilter = Nothing
                If Not mFilters.TryGetValue(key, f) Then
                    f = New ColumnFilter()
                    f.Owner = Me
                    f.Column = mBand.Columns(key)
                    mFilters(key) = f
                End If
                Return f
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal column As UltraGridColumn) As ColumnFilter
            Get
                Return Item(column.Key)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mFilters.Count
            End Get
        End Property

        Public Sub ClearAllFilters()
            For Each f As ColumnFilter In mFilters.Values
                f.FilterConditions.Clear()
            Next
            Changed()
        End Sub

        Friend Sub Changed()
            If mBand.Grid IsNot Nothing Then mBand.Grid.ApplyFilters()
        End Sub

        Friend Function Passes(ByVal row As UltraGridRow) As Boolean
            For Each f As ColumnFilter In mFilters.Values
                If Not f.Passes(row) Then Return False
            Next
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mFilters.Values.ToArray().GetEnumerator()
        End Function
    End Class

End Namespace

Namespace Infragistics.Win.Layout
    Public Enum GridBagLayoutAllowMoving
        [Default] = 0
        None = 1
        AllowAll = 2
        AllowSpanMoving = 3
    End Enum
End Namespace
