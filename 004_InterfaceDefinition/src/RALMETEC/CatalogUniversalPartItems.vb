' Holds universal-parts folders in a list keyed by folder ID followed by "_KEY". A repeated ID is
' dropped, and folders are read only by 1-based position. Each folder is a read-only record of its
' name, its description, a stock-only flag, and the counts of parts and subfolders it was given.
#Region " Imports "

Imports Microsoft.VisualBasic

#End Region

Namespace RALMETEC

#Region " CatalogUniversalPartsFolderList "

    Public Class CatalogUniversalPartsFolderList

        Private iList As Microsoft.VisualBasic.Collection

        Sub New()
            iList = New Collection
        End Sub

        ''' <summary>
        ''' Folder ID 12 is stored under "12_KEY", and a second folder with ID 12 is ignored.
        ''' </summary>
        Public Sub Add(ByVal Item As CatalogUniversalPartsFolder)
            If iList.Contains(Item.ID & "_KEY") = False Then
                iList.Add(Item, Item.ID & "_KEY")
            End If
        End Sub

        Default ReadOnly Property Item(ByVal index As Integer) As CatalogUniversalPartsFolder
            Get
                Return CType(iList.Item(index), CatalogUniversalPartsFolder)
            End Get
        End Property

        ''' <summary>
        ''' Declared without a type, so it returns an Object that holds the Integer count.
        ''' </summary>
        ReadOnly Property Count
            Get
                Return iList.Count
            End Get
        End Property

    End Class

#End Region

#Region " CatalogUniversalPartsFolder "

    Public Class CatalogUniversalPartsFolder

        Private iID As Integer = -1
        Private iName As String = ""
        Private iSubFoldersCount As Integer = 0
        Private iPartsCount As Integer = 0
        Private iDescription As String = ""
        Private iOnStockOnly As Boolean = False

        ''' <summary>
        ''' PartsCount comes before SubfoldersCount in the arguments, the reverse of the field
        ''' order, so callers passing arguments by position must match this signature.
        ''' </summary>
        Sub New(ByVal ID As Integer, ByVal Name As String, ByVal PartsCount As Integer, ByVal SubfoldersCount As Integer, ByVal Description As String, ByVal onStockOnly As Boolean)
            iID = ID
            iName = Name
            iPartsCount = PartsCount
            iSubFoldersCount = SubfoldersCount
            iDescription = Description
            iOnStockOnly = onStockOnly
        End Sub

        ReadOnly Property ID() As Integer
            Get
                Return iID
            End Get
        End Property
        ReadOnly Property Name() As String
            Get
                Return iName
            End Get
        End Property
        ReadOnly Property PartsCount() As Integer
            Get
                Return iPartsCount
            End Get
        End Property
        ReadOnly Property SubfoldersCount() As Integer
            Get
                Return iSubFoldersCount
            End Get
        End Property
        ReadOnly Property Description() As String
            Get
                Return iDescription
            End Get
        End Property

        ''' <summary>
        ''' Derived only from the count passed to the constructor: a count of 0 or below gives
        ''' False, and a count of 1 or more gives True.
        ''' </summary>
        ReadOnly Property HasSubFolders() As Boolean
            Get
                If iSubFoldersCount > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ReadOnly Property OnStockOnly() As Boolean
            Get
                Return iOnStockOnly
            End Get
        End Property

    End Class

#End Region

End Namespace
