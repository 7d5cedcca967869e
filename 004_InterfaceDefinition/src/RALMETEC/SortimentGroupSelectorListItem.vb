' Describes one sortiment group entry for a selector. The constructor stores raw values, and the
' getters trim text and turn counts into strings on every read. ID and Group are derived values
' that SortimentGroupSelectorList uses as its collection key and grouping word.
Namespace RALMETEC
        
        <Serializable()> _
        Public Class SortimentGroupSelectorListItem
            Private iSortimentGroupID As Integer = -1
            Private sSortimentGroupName As String = ""
            Private sImageUrl As String = ""
            Private sThumbnailUrl As String = ""
            Private iChildrenCount As Integer = 0
            Private iItemsCount As Integer = 0

            ''' <summary>
            ''' Values are stored untrimmed; trimming happens only in the getters.
            ''' </summary>
            Public Sub New(ByVal SortimentGroupID As Integer, ByVal SortimentGroupName As String, ByVal ImageUrl As String, ByVal ThumbnailUrl As String, ByVal ChildrenCount As Integer, ByVal ItemsCount As Integer)
                iSortimentGroupID = SortimentGroupID
                sSortimentGroupName = SortimentGroupName
                sImageUrl = ImageUrl
                sThumbnailUrl = ThumbnailUrl
                iChildrenCount = ChildrenCount
                iItemsCount = ItemsCount
            End Sub

            Public ReadOnly Property SortimentGroupID() As Integer
                Get
                    Return iSortimentGroupID
                End Get
            End Property

            Public ReadOnly Property SortimentGroupName() As String
                Get
                    Return sSortimentGroupName.Trim()
                End Get
            End Property

            Public ReadOnly Property ImageUrl() As String
                Get
                    Return sImageUrl.Trim()
                End Get
            End Property

            Public ReadOnly Property ThumbnailUrl() As String
                Get
                    Return sThumbnailUrl.Trim()
                End Get
            End Property

            ''' <summary>
            ''' Returned as a string through CStr, e.g. 12 becomes "12"; ItemsCount works the same
            ''' way.
            ''' </summary>
            Public ReadOnly Property ChildrenCount() As String
                Get
                    Return CStr(iChildrenCount)
                End Get
            End Property

            Public ReadOnly Property ItemsCount() As String
                Get
                    Return CStr(iItemsCount)
                End Get
            End Property

            ''' <summary>
            ''' Key used by the list, e.g. group ID 42 gives "KEY_42" and the placeholder -1 gives
            ''' "KEY_-1".
            ''' </summary>
            Public ReadOnly Property ID() As String
                Get
                    Return "KEY_" & iSortimentGroupID
                End Get
            End Property

            ''' <summary>
            ''' Splits the trimmed name on single spaces and returns the first piece, e.g. "Brake
            ''' pads front" gives "Brake". Because SortimentGroupName trims first, a leading space
            ''' does not produce an empty group word.
            ''' </summary>
            Public ReadOnly Property Group() As String
                Get
                    Dim ModelNameItems() As String
                    ModelNameItems = Strings.Split(SortimentGroupName, " ")
                    If ModelNameItems.Length > 0 Then
                        Return ModelNameItems(0)
                    Else
                        Return SortimentGroupName
                    End If
                End Get
            End Property

        End Class
        End Namespace
