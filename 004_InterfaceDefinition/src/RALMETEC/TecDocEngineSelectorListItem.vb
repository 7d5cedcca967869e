' Describes one engine entry for a selector. The constructor stores raw values, text getters trim
' on every read, and the integer power values are returned unchanged. ID and Group are derived
' values that TecDocEngineSelectorList uses as its key and grouping word.
Namespace RALMETEC
        
        <Serializable()> _
        Public Class TecDocEngineSelectorListItem

            Private iEngineID As Integer = -1
            Private iEngineName As String = ""
            Private iEngineCode As String = ""
            Private iPowerHP As Integer = 0
            Private iPowerKw As Integer = 0
            Private iYearFrom As String = ""
            Private iYearTo As String = ""

            ''' <summary>
            ''' The argument order puts the two power values before EngineCode. The three trailing
            ''' arguments are all strings, so passing them in the wrong order still compiles.
            ''' </summary>
            Public Sub New(ByVal EngineID As Integer, ByVal EngineName As String, ByVal PowerHP As Integer, ByVal PowerKw As Integer, ByVal EngineCode As String, ByVal YearFrom As String, ByVal YearTo As String)
                iEngineID = EngineID
                iEngineName = EngineName
                iEngineCode = EngineCode
                iPowerHP = PowerHP
                iPowerKw = PowerKw
                iYearFrom = YearFrom
                iYearTo = YearTo
            End Sub

            Public ReadOnly Property EngineID() As Integer
                Get
                    Return iEngineID
                End Get
            End Property

            Public ReadOnly Property EngineName() As String
                Get
                    Return iEngineName.Trim()
                End Get
            End Property

            Public ReadOnly Property EngineCode() As String
                Get
                    Return iEngineCode.Trim()
                End Get
            End Property

            ''' <summary>
            ''' Years are kept as strings and only trimmed, so no date or number format is checked.
            ''' </summary>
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

            Public ReadOnly Property PowerHP() As Integer
                Get
                    Return iPowerHP
                End Get
            End Property

            Public ReadOnly Property PowerKw() As Integer
                Get
                    Return iPowerKw
                End Get
            End Property

            ''' <summary>
            ''' Collection key, e.g. engine ID 315 gives "KEY_315".
            ''' </summary>
            Public ReadOnly Property ID() As String
                Get
                    Return "KEY_" & iEngineID
                End Get
            End Property

            ''' <summary>
            ''' Returns the first space-separated word of the trimmed name, e.g. "2.0 D 16V" gives
            ''' "2.0". This must equal the word the list registers in Add for Group(Index) to find
            ''' the item.
            ''' </summary>
            Public ReadOnly Property Group() As String
                Get
                    Dim ModelNameItems() As String
                    ModelNameItems = Strings.Split(EngineName, " ")
                    If ModelNameItems.Length > 0 Then
                        Return ModelNameItems(0)
                    Else
                        Return EngineName
                    End If
                End Get
            End Property

        End Class
        End Namespace
