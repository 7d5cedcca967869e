' Stand-in for Infragistics.Win.UltraWinDataSource (outside code): UltraDataSource, an in-memory
' table whose columns the designer declares (Band.Columns); bound controls get its rows as a DataView.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinDataSource

    Public Class UltraDataColumn
        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key As String
        Public Property DataType As Type = GetType(String)
        Public Property DefaultValue As Object
        Public Property [ReadOnly] As DefaultableBoolean
        Public Property AllowDBNull As DefaultableBoolean
        Public Property Tag As Object
    End Class

    Public Class UltraDataColumnsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraDataColumn)

        Private ReadOnly mBand As UltraDataBand

        Friend Sub New(ByVal band As UltraDataBand)
            mBand = band
        End Sub

        Public Overloads Function Add(ByVal key As String) As UltraDataColumn
            Dim c As New UltraDataColumn(key)
            MyBase.Add(c)
            Return c
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal dataType As Type) As UltraDataColumn
            Dim c As New UltraDataColumn(key)
            c.DataType = dataType
            MyBase.Add(c)
            Return c
        End Function

        Public Sub AddRange(ByVal columns As Object())
            For Each o As Object In columns
                MyBase.Add(DirectCast(o, UltraDataColumn))
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraDataColumn
            Get
                For Each c As UltraDataColumn In Me
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraDataColumn)
            MyBase.InsertItem(index, item)
            mBand.AddTableColumn(item)
        End Sub
    End Class

    ''' <summary>
    ''' Only this one band exists here: there are no child bands for nested rows, unlike
    ''' Infragistics, whose bands can hold ChildBands.
    ''' </summary>
    Public Class UltraDataBand
        Private ReadOnly mTable As DataTable
        Private ReadOnly mColumns As UltraDataColumnsCollection

        Friend Sub New(ByVal table As DataTable)
            mTable = table
            mColumns = New UltraDataColumnsCollection(Me)
        End Sub

        Public Property Key As String = "Band 0"

        Public ReadOnly Property Columns As UltraDataColumnsCollection
            Get
                Return mColumns
            End Get
        End Property

        Friend Sub AddTableColumn(ByVal c As UltraDataColumn)
            If mTable.Columns.Contains(c.Key) Then Return
            ' AllowDBNull is not carried over, so the DataColumn keeps accepting null whatever the
            ' column says, unlike Infragistics, where AllowDBNull False refuses a null cell.
            Dim dc As DataColumn = mTable.Columns.Add(c.Key, If(c.DataType, GetType(String)))
            dc.ReadOnly = (c.ReadOnly = DefaultableBoolean.True)
            If c.DefaultValue IsNot Nothing Then
                Try
                    dc.DefaultValue = Convert.ChangeType(c.DefaultValue, dc.DataType)
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                    ' A default that does not fit the column type is left out.
                End Try
            End If
        End Sub
    End Class

    ''' <summary>An in-memory data source: its rows live in a DataTable with the declared columns.</summary>
    Public Class UltraDataSource
        Inherits Component
        Implements IListSource, ISupportInitialize

        Private ReadOnly mTable As New DataTable("Band 0")
        Private ReadOnly mBand As UltraDataBand

        Public Sub New()
            mBand = New UltraDataBand(mTable)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Band As UltraDataBand
            Get
                Return mBand
            End Get
        End Property

        ''' <summary>The rows, as a DataTable.</summary>
        Public ReadOnly Property Rows As DataRowCollection
            Get
                Return mTable.Rows
            End Get
        End Property

        Public ReadOnly Property Table As DataTable
            Get
                Return mTable
            End Get
        End Property

        Public ReadOnly Property ContainsListCollection As Boolean Implements IListSource.ContainsListCollection
            Get
                Return False
            End Get
        End Property

        Public Function GetList() As IList Implements IListSource.GetList
            Return mTable.DefaultView
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mTable.BeginLoadData()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mTable.EndLoadData()
        End Sub
    End Class

End Namespace
