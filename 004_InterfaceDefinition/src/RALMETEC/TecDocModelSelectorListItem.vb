' Describes one model entry for a selector. Either constructor stores raw values, and the getters
' derive trimmed text plus two key strings and a grouping word for TecDocModelSelectorList. IDLong
' differs on every read, while ID stays the same for a given ModelID.
Imports System.Text.RegularExpressions

Namespace RALMETEC
        
        <Serializable()> _
        Public Class TecDocModelSelectorListItem

            Private iModelID As Integer = -1
            Private iModelName As String = ""
            Private iYearFrom As String = ""
            Private iYearTo As String = ""
            Private iImageUrl As String = ""
            Private iThumbnailUrl As String = ""

            ''' <summary>
            ''' Without image arguments, both URLs are set to empty strings.
            ''' </summary>
            Public Sub New(ByVal ModelID As Integer, ByVal ModelName As String, ByVal YearFrom As String, ByVal YearTo As String)
                iModelID = ModelID
                iModelName = ModelName
                iYearFrom = YearFrom
                iYearTo = YearTo
                iImageUrl = ""
                iThumbnailUrl = ""
            End Sub

            Public Sub New(ByVal ModelID As Integer, ByVal ModelName As String, ByVal YearFrom As String, ByVal YearTo As String, ByVal ImageUrl As String, ByVal ThumbnailUrl As String)
                iModelID = ModelID
                iModelName = ModelName
                iYearFrom = YearFrom
                iYearTo = YearTo
                iImageUrl = ImageUrl
                iThumbnailUrl = ThumbnailUrl
            End Sub

            Public ReadOnly Property ModelID() As Integer
                Get
                    Return iModelID
                End Get
            End Property

            Public ReadOnly Property ModelName() As String
                Get
                    Return iModelName.Trim()
                End Get
            End Property

            Public ReadOnly Property YearFrom() As String
                Get
                    Return iYearFrom.Trim()
                End Get
            End Property

            Public ReadOnly Property YearTo() As String
                Get
                    Return iYearTo.Trim()
                End Get
            End Property
            ''' <summary>
            ''' Returned as stored, without the trimming applied to the name and years; ThumbnailUrl
            ''' behaves the same.
            ''' </summary>
            Public ReadOnly Property ImageUrl() As String
                Get
                    Return iImageUrl
                End Get
            End Property

            Public ReadOnly Property ThumbnailUrl() As String
                Get
                    Return iThumbnailUrl
                End Get
            End Property

            ''' <summary>
            ''' Appends a new GUID each time it is read, e.g. ModelID 7 gives "KEY_7_" followed by a
            ''' different GUID per call. The list relies on this to store every added item, so these
            ''' values cannot be cached or compared to find an item again.
            ''' </summary>
            Public ReadOnly Property IDLong() As String
                Get
                    Return "KEY_" & iModelID & "_" & Guid.NewGuid.ToString
                End Get
            End Property

            ''' <summary>
            ''' Stable key, e.g. ModelID 7 always gives "KEY_7"; unlike IDLong, it repeats for equal
            ''' IDs.
            ''' </summary>
            Public ReadOnly Property ID() As String
                Get
                    Return "KEY_" & iModelID
                End Get
            End Property

            ''' <summary>
            ''' Returns the first space-separated word of the trimmed model name, e.g. "Beta S
            ''' Estate" gives "Beta". This matches the word the list records in Add.
            ''' </summary>
            Public ReadOnly Property Group() As String
                Get
                    Dim ModelNameItems() As String
                    ModelNameItems = Strings.Split(ModelName, " ")
                    If ModelNameItems.Length > 0 Then
                        Return ModelNameItems(0)
                    Else
                        Return ModelName
                    End If
                End Get
            End Property

        End Class
        End Namespace
