Namespace RALMETEC
        
        ''' <summary>
        ''' Vehicle maker entry. The four-argument constructor leaves both image URLs empty.
        ''' </summary>
        <Serializable()> _
        Public Class TecDocManufactSelectorListItem

            ''' <summary>
            ''' Both constructors assign this field, and ManuID has no setter, so the maker number
            ''' stays fixed after construction and ID always follows it.
            ''' </summary>
            Private iManuID As Integer = -1
            ''' <summary>
            ''' If Nothing is stored here, through a constructor or the setter, reading ManuName
            ''' throws a NullReferenceException, because the getter calls Trim.
            ''' </summary>
            Private iManuName As String = ""
            ''' <summary>
            ''' Besides ManuName, this is the only value with a public setter, so the flag can
            ''' change after the item is built.
            ''' </summary>
            Private iFavored As Boolean = False
            ''' <summary>
            ''' Both constructors overwrite this default.
            ''' </summary>
            Private iCarTypeID As Integer = 1
            Private iImageUrl As String = ""
            Private iThumbnailUrl As String = ""

#Region "Constructors"
            Public Sub New(ByVal ManuID As Integer, ByVal ManuName As String, ByVal Favored As Boolean, ByVal CarTypeID As Integer)
                iManuID = ManuID
                iManuName = ManuName
                iFavored = Favored
                iCarTypeID = CarTypeID
                ' These lines restate the field defaults, so the result matches the six-argument
                ' constructor called with two empty strings.
                iImageUrl = ""
                iThumbnailUrl = ""
            End Sub
            ''' <summary>
            ''' Both URLs are stored exactly as passed, with no check for Nothing or for empty
            ''' values.
            ''' </summary>
            Public Sub New(ByVal ManuID As Integer, ByVal ManuName As String, ByVal Favored As Boolean, ByVal CarTypeID As Integer, ByVal ImageUrl As String, ByVal ThumbnailUrl As String)
                iManuID = ManuID
                iManuName = ManuName
                iFavored = Favored
                iCarTypeID = CarTypeID
                iImageUrl = ImageUrl
                iThumbnailUrl = ThumbnailUrl
            End Sub
#End Region

            Public ReadOnly Property ManuID() As Integer
                Get
                    Return iManuID
                End Get
            End Property
            Public Property ManuName() As String
                Get
                    ' Trimmed on read only. The setter stores the value as given, so any padding
                    ' stays in the field.
                    Return iManuName.Trim()
                End Get
                Set(ByVal Value As String)
                    iManuName = Value
                End Set
            End Property
            ''' <summary>
            ''' The key is built again on each read and has no field of its own, so it always
            ''' matches ManuID; a negative ManuID such as -3 gives "KEY_-3".
            ''' </summary>
            Public ReadOnly Property ID() As String
                Get
                    ' For example, maker 16 gives "KEY_16".
                    Return "KEY_" & iManuID
                End Get
            End Property
            Public Property Favored() As Boolean
                Get
                    Return iFavored
                End Get
                Set(ByVal Value As Boolean)
                    iFavored = Value
                End Set
            End Property
            ''' <summary>
            ''' Only the constructors set this value, so it cannot change after construction.
            ''' </summary>
            Public ReadOnly Property CarTypeID() As Integer
                Get
                    Return iCarTypeID
                End Get
            End Property
            Public ReadOnly Property ImageUrl() As String
                Get
                    ' Returned untrimmed, unlike ManuName. ThumbnailUrl is the same.
                    Return iImageUrl
                End Get
            End Property
            Public ReadOnly Property ThumbnailUrl() As String
                Get
                    Return iThumbnailUrl
                End Get
            End Property

        End Class
        End Namespace
