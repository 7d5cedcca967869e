' Describes product stock in two shapes. CatalogItemStockStates keeps only the available
' quantities for the main warehouse, eight numbered warehouses and the supplier, and derives an
' in-stock answer and a sort string from them. CatalogItemDetailStockStates keeps an ID, a name,
' the available quantity and a show flag for the main warehouse, three numbered warehouses and the
' supplier. It has no logic of its own.
Namespace RALMETEC


''' <summary>
''' Zakladni stav produktu na skladu
''' </summary>
<Serializable()> Public Class CatalogItemStockStates
    Private iIDSkupina As Integer = -1
    ''' <summary>
    ''' All quantities start at 0, which the checks below treat as not in stock.
    ''' </summary>
    Public Sklad_Hlavni_Dispozice As Double = 0
    Public Sklad_1_Dispozice As Double = 0
    Public Sklad_2_Dispozice As Double = 0
    Public Sklad_3_Dispozice As Double = 0
    Public Sklad_4_Dispozice As Double = 0
    Public Sklad_5_Dispozice As Double = 0
    Public Sklad_6_Dispozice As Double = 0
    Public Sklad_7_Dispozice As Double = 0
    Public Sklad_8_Dispozice As Double = 0
    Public Sklad_Dodavatel_Dispozice As Double = 0

    ''' <summary>
    ''' Leaves the group ID at -1 and every quantity at 0, so IsOnStock is False for both arguments
    ''' and OnStockSortValue is ten ones.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal IDSkupina As Integer, _
                   ByVal Sklad_Hlavni_Dispozice As Double, _
                   ByVal Sklad_1_Dispozice As Double, _
                   ByVal Sklad_2_Dispozice As Double, _
                   ByVal Sklad_3_Dispozice As Double, _
                   ByVal Sklad_4_Dispozice As Double, _
                   ByVal Sklad_5_Dispozice As Double, _
                   ByVal Sklad_6_Dispozice As Double, _
                   ByVal Sklad_7_Dispozice As Double, _
                   ByVal Sklad_8_Dispozice As Double, _
                   ByVal Sklad_Dodavatel_Dispozice As Double)
        iIDSkupina = IDSkupina
        ' Me. is needed because each parameter hides the public field of the same name; without it
        ' the parameter would be assigned to itself.
        Me.Sklad_Hlavni_Dispozice = Sklad_Hlavni_Dispozice
        Me.Sklad_1_Dispozice = Sklad_1_Dispozice
        Me.Sklad_2_Dispozice = Sklad_2_Dispozice
        Me.Sklad_3_Dispozice = Sklad_3_Dispozice
        Me.Sklad_4_Dispozice = Sklad_4_Dispozice
        Me.Sklad_5_Dispozice = Sklad_5_Dispozice
        Me.Sklad_6_Dispozice = Sklad_6_Dispozice
        Me.Sklad_7_Dispozice = Sklad_7_Dispozice
        Me.Sklad_8_Dispozice = Sklad_8_Dispozice
        Me.Sklad_Dodavatel_Dispozice = Sklad_Dodavatel_Dispozice
        iIDSkupina = IDSkupina
    End Sub

    ''' <summary>
    ''' This is the default property, so states(True) reads it. A warehouse counts only with a
    ''' quantity above 0; zero or negative quantities do not. True also counts the supplier stock
    ''' and False counts only the main and numbered warehouses, so stock held only by the supplier
    ''' gives True and False respectively.
    ''' </summary>
    Default Public ReadOnly Property IsOnStock(ByVal WithDistributorStock As Boolean) As Boolean
        Get
            If WithDistributorStock Then
                If Sklad_Hlavni_Dispozice > 0 Or
                    Sklad_1_Dispozice > 0 Or
                    Sklad_2_Dispozice > 0 Or
                    Sklad_3_Dispozice > 0 Or
                    Sklad_4_Dispozice > 0 Or
                    Sklad_5_Dispozice > 0 Or
                    Sklad_6_Dispozice > 0 Or
                    Sklad_7_Dispozice > 0 Or
                    Sklad_8_Dispozice > 0 Or
                    Sklad_Dodavatel_Dispozice > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                If Sklad_Hlavni_Dispozice > 0 Or
                    Sklad_1_Dispozice > 0 Or
                    Sklad_2_Dispozice > 0 Or
                    Sklad_3_Dispozice > 0 Or
                    Sklad_4_Dispozice > 0 Or
                    Sklad_5_Dispozice > 0 Or
                    Sklad_6_Dispozice > 0 Or
                    Sklad_7_Dispozice > 0 Or
                    Sklad_8_Dispozice > 0 Then
                    Return True
                Else
                    Return False
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property OnStockSortValue() As String
        Get
            Dim sRet As String = ""
            ' Each source adds one character in a fixed order (main, 1 to 8, supplier): 0 where
            ' stock is above 0 and 1 otherwise. Sorting these strings ascending puts products in
            ' stock in the main warehouse first, then those in warehouse 1, and so on. Example:
            ' stock only in warehouse 2 gives 1101111111, which sorts after 0111111111 for
            ' main-only stock.
            sRet &= IIf(Sklad_Hlavni_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_1_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_2_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_3_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_4_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_5_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_6_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_7_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_8_Dispozice > 0, "0", "1")
            sRet &= IIf(Sklad_Dodavatel_Dispozice > 0, "0", "1")

            Return sRet
        End Get
    End Property


End Class
''' <summary>
''' Stavy produktu na sklade v podrobnem pohledu
''' </summary>
<Serializable()> Public Class CatalogItemDetailStockStates
    Private iIDProdukt As Integer = -1
    ''' <summary>
    ''' IDs start at -1 and names empty until the full constructor fills them.
    ''' </summary>
    Public Sklad_Hlavni_ID As Integer = -1
    Public Sklad_Hlavni_Nazev As String = ""
    Public Sklad_Hlavni_Dispozice As Double = 0
    ''' <summary>
    ''' Only the main warehouse is shown by default. The numbered and supplier entries stay hidden
    ''' unless their Zobrazit flag is set True.
    ''' </summary>
    Public Sklad_Hlavni_Zobrazit As Boolean = True
    Public Sklad_1_ID As Integer = -1
    Public Sklad_1_Nazev As String = ""
    Public Sklad_1_Dispozice As Double = 0
    Public Sklad_1_Zobrazit As Boolean = False
    Public Sklad_2_ID As Integer = -1
    Public Sklad_2_Nazev As String = ""
    Public Sklad_2_Dispozice As Double = 0
    Public Sklad_2_Zobrazit As Boolean = False
    Public Sklad_3_ID As Integer = -1
    Public Sklad_3_Nazev As String = ""
    Public Sklad_3_Dispozice As Double = 0
    Public Sklad_3_Zobrazit As Boolean = False
    ''' <summary>
    ''' The supplier entry has a name, a quantity and a show flag but no ID field.
    ''' </summary>
    Public Sklad_Dodavatel_Nazev As String = ""
    Public Sklad_Dodavatel_Dispozice As Double = 0
    Public Sklad_Dodavatel_Zobrazit As Boolean = False

    Public Sub New()

    End Sub

    Public Sub New(ByVal IDProdukt As Integer, _
                   ByVal Sklad_Hlavni_ID As Integer, _
                   ByVal Sklad_Hlavni_Nazev As String, _
                   ByVal Sklad_Hlavni_Dispozice As Double, _
                   ByVal Sklad_Hlavni_Zobrazit As Boolean, _
                   ByVal Sklad_1_ID As Integer, _
                   ByVal Sklad_1_Nazev As String, _
                   ByVal Sklad_1_Dispozice As Double, _
                   ByVal Sklad_1_Zobrazit As Boolean, _
                   ByVal Sklad_2_ID As Integer, _
                   ByVal Sklad_2_Nazev As String, _
                   ByVal Sklad_2_Dispozice As Double, _
                   ByVal Sklad_2_Zobrazit As Boolean, _
                   ByVal Sklad_3_ID As Integer, _
                   ByVal Sklad_3_Nazev As String, _
                   ByVal Sklad_3_Dispozice As Double, _
                   ByVal Sklad_3_Zobrazit As Boolean, _
                   ByVal Sklad_Dodavatel_Nazev As String, _
                   ByVal Sklad_Dodavatel_Dispozice As Double, _
                   ByVal Sklad_Dodavatel_Zobrazit As Boolean)
        iIDProdukt = IDProdukt
        ' Me. separates each public field from the parameter of the same name, and the values are
        ' copied one for one.
        Me.Sklad_Hlavni_ID = Sklad_Hlavni_ID
        Me.Sklad_Hlavni_Nazev = Sklad_Hlavni_Nazev
        Me.Sklad_Hlavni_Dispozice = Sklad_Hlavni_Dispozice
        Me.Sklad_Hlavni_Zobrazit = Sklad_Hlavni_Zobrazit
        Me.Sklad_1_ID = Sklad_1_ID
        Me.Sklad_1_Nazev = Sklad_1_Nazev
        Me.Sklad_1_Dispozice = Sklad_1_Dispozice
        Me.Sklad_1_Zobrazit = Sklad_1_Zobrazit
        Me.Sklad_2_ID = Sklad_2_ID
        Me.Sklad_2_Nazev = Sklad_2_Nazev
        Me.Sklad_2_Dispozice = Sklad_2_Dispozice
        Me.Sklad_2_Zobrazit = Sklad_2_Zobrazit
        Me.Sklad_3_ID = Sklad_3_ID
        Me.Sklad_3_Nazev = Sklad_3_Nazev
        Me.Sklad_3_Dispozice = Sklad_3_Dispozice
        Me.Sklad_3_Zobrazit = Sklad_3_Zobrazit
        Me.Sklad_Dodavatel_Nazev = Sklad_Dodavatel_Nazev
        Me.Sklad_Dodavatel_Dispozice = Sklad_Dodavatel_Dispozice
        Me.Sklad_Dodavatel_Zobrazit = Sklad_Dodavatel_Zobrazit
    End Sub

End Class
End Namespace
