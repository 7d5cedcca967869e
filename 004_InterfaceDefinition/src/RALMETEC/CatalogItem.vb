' Holds one catalog entry as a serializable data object. The full constructor fills every field
' and marks the entry valid. The parameterless constructor leaves the declared defaults and Valid
' False, so callers can tell a populated item from an empty one. Descriptive fields are read-only
' after construction. Stock, tax, basket count, state, return and minimum order values stay
' settable. Images and tail groups are public collections that callers fill directly.
Namespace RALMETEC
            
            <Serializable()> _
            Public Class CatalogItem
                ''' <summary>
                ''' Set True only at the end of the full constructor and has no setter, so an item
                ''' built with New() stays invalid for its lifetime.
                ''' </summary>
                Private iValid As Boolean = False
                ''' <summary>
                ''' The values are explicit and not consecutive, so any conversion from an integer
                ''' must use exactly these numbers; _NA (-1) is what an item built with New()
                ''' reports.
                ''' </summary>
                Public Enum ItemStateInfoOptions
                    _NA = -1
                    NewItem = 2
                    SellOut = 4
                    Inactive = 10
                End Enum
                ''' <summary>
                ''' As with the state options, _Default (-1) is the value an item built with New()
                ''' reports.
                ''' </summary>
                Public Enum ItemReturnInfoOptions
                    _Default = -1
                    ReturnWithConfirmation = 1
                    ReturnNotAllowed = 3
                End Enum

                ''' <summary>
                ''' The -1 and empty-string initialisers below are the values an item keeps when
                ''' built with New().
                ''' </summary>
                Private iIDSkupina As Integer = -1
                Private iKodSkupiny As String = ""
                Private iZnacka As String = ""
                Private iNazev As String = ""
                Private iNazev2 As String = ""
                Private iPopis1 As String = ""
                Private iPopis2 As String = ""
                ''' <summary>
                ''' Created per instance, so even an invalid item returns a stock object until a
                ''' caller assigns Nothing through StavySkladu.
                ''' </summary>
                Private iStavySkladu As New CatalogItemStockStates()
                Private iIDDph As Integer = -1
                Private iDPHSazba As Double = 0.0
                Private iHideGroupNumber As Boolean = False
                Private iCountInBasket As Integer = 0
                Private iStateInfo As ItemStateInfoOptions = ItemStateInfoOptions._NA
                Private iReturnInfo As ItemReturnInfoOptions = ItemReturnInfoOptions._Default
                ''' <summary>
                ''' Defaults to 1.0; the MinimumOrderSize getter also substitutes 1.0 for any stored
                ''' value of zero or less.
                ''' </summary>
                Private iMinimumOrderSize As Double = 1.0

                ''' <summary>
                ''' The only path that sets Valid. No argument is checked, so negative IDs, a zero
                ''' minimum order or Nothing strings are stored as given.
                ''' </summary>
                Public Sub New(ByVal IDSkupina As Integer, ByVal KodSkupiny As String, ByVal Nazev As String, ByVal Nazev2 As String, ByVal Znacka As String, ByVal Popis1 As String, ByVal Popis2 As String, ByVal HideGroupNumber As Boolean, ByVal IDSazbaDPH As Integer, ByVal SazbaDPH As Double, ByVal PocetvKosiku As Integer, ByVal StateInfo As ItemStateInfoOptions, ByVal ReturnInfo As ItemReturnInfoOptions, ByVal MinOrderSize As Double)
                    iIDSkupina = IDSkupina
                    iKodSkupiny = KodSkupiny
                    iNazev = Nazev
                    iNazev2 = Nazev2
                    iZnacka = Znacka
                    iPopis1 = Popis1
                    iPopis2 = Popis2
                    iHideGroupNumber = HideGroupNumber
                    ' Assigns through the IDDph property rather than the field; its setter only
                    ' stores the value, so the effect equals a direct assignment.
                    IDDph = IDSazbaDPH
                    iDPHSazba = SazbaDPH
                    iCountInBasket = PocetvKosiku
                    iStateInfo = StateInfo
                    iReturnInfo = ReturnInfo
                    iMinimumOrderSize = MinOrderSize
                    ' Marked valid last, after every field has been assigned.
                    iValid = True
                End Sub

                ''' <summary>
                ''' Leaves every field at its declared default, so Valid reads False and
                ''' MinimumOrderSize reads 1.0.
                ''' </summary>
                Public Sub New()
                End Sub

                Public ReadOnly Property Valid() As Boolean
                    Get
                        Return iValid
                    End Get
                End Property

                Public ReadOnly Property IDSkupina() As Integer
                    Get
                        Return iIDSkupina
                    End Get
                End Property

                Public ReadOnly Property KodSkupiny() As String
                    Get
                        Return iKodSkupiny
                    End Get
                End Property

                Public ReadOnly Property Znacka() As String
                    Get
                        Return iZnacka
                    End Get
                End Property

                Public ReadOnly Property Nazev() As String
                    Get
                        Return iNazev
                    End Get
                End Property

                Public ReadOnly Property Nazev2() As String
                    Get
                        Return iNazev2
                    End Get
                End Property

                Public ReadOnly Property Popis1() As String
                    Get
                        Return iPopis1
                    End Get
                End Property

                Public ReadOnly Property Popis2() As String
                    Get
                        Return iPopis2
                    End Get
                End Property

                Public Property StavySkladu() As CatalogItemStockStates
                    Get
                        Return iStavySkladu
                    End Get
                    Set(ByVal value As CatalogItemStockStates)
                        ' Replaces the whole stock object; Nothing is accepted as well.
                        iStavySkladu = value
                    End Set
                End Property

                Public Property IDDph() As Integer
                    Get
                        Return iIDDph
                    End Get
                    Set(ByVal value As Integer)
                        iIDDph = value
                    End Set
                End Property

                Public Property DPHSazba() As Double
                    Get
                        Return iDPHSazba
                    End Get
                    Set(ByVal value As Double)
                        iDPHSazba = value
                    End Set
                End Property

                Public Property HideGroupNumber() As Boolean
                    Get
                        Return iHideGroupNumber
                    End Get
                    Set(ByVal value As Boolean)
                        iHideGroupNumber = value
                    End Set
                End Property

                Public Property CountInBasket() As Integer
                    Get
                        Return iCountInBasket
                    End Get
                    Set(ByVal value As Integer)
                        iCountInBasket = value
                    End Set
                End Property

                Public Property StateInfo() As ItemStateInfoOptions
                    Get
                        Return iStateInfo
                    End Get
                    Set(ByVal value As ItemStateInfoOptions)
                        iStateInfo = value
                    End Set
                End Property

                Public Property ReturnInfo() As ItemReturnInfoOptions
                    Get
                        Return iReturnInfo
                    End Get
                    Set(ByVal value As ItemReturnInfoOptions)
                        iReturnInfo = value
                    End Set
                End Property

                Public Property MinimumOrderSize() As Double
                    Get
                        ' IIf evaluates both branches and returns Object, which is converted back
                        ' to Double. Example: a stored 0.0 or -2 reads as 1.0, while a stored 2.5
                        ' reads as 2.5.
                        Return IIf(iMinimumOrderSize > 0.0, iMinimumOrderSize, 1.0)
                    End Get
                    Set(ByVal value As Double)
                        ' Stores the raw value, so a zero or negative setting is kept internally
                        ' and only masked on read.
                        iMinimumOrderSize = value
                    End Set
                End Property

                ''' <summary>
                ''' Both are public fields created with each instance, so they are not Nothing by
                ''' default; callers add to them directly.
                ''' </summary>
                Public Images As New List(Of CatalogItemImage)
                Public TailGroups As New CatalogItemTailGroupsResult

            End Class
        End Namespace
