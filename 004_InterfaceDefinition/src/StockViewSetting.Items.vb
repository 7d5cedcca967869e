' The list form of the warehouses a customer may see in the e-shop, filled by 003's
' NETCore.Sklad.Sklady.EshopStockConfiguration from PROVOZOVNY_CIS_SKLADY (EshopView=1).
Partial Public Class StockViewSetting
    Private iItems As New List(Of StockItem)
    ''' <summary>
    ''' The warehouses shown in the e-shop, in the order they were added.
    ''' </summary>
    Public ReadOnly Property Items() As List(Of StockItem)
        Get
            Return iItems
        End Get
    End Property
End Class

''' <summary>
''' One warehouse in a StockViewSetting: its ID, its e-shop name, whether it is shown, and the
''' fictive stock quantity shown instead of the real one when FictiveStateShow is set.
''' </summary>
<System.Serializable> Public Class StockItem
    Private iID As Integer
    Private iName As String
    Private iView As Boolean
    Private iFictiveStateShow As Boolean
    Private iFictiveState As Double

    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal View As Boolean, ByVal FictiveStateShow As Object, ByVal FictiveState As Object)
        iID = ID
        iName = If(Name, "")
        iView = View
        ' The column is a bit or a number: a Boolean True or any number other than 0 switches it on.
        If FictiveStateShow Is Nothing OrElse IsDBNull(FictiveStateShow) Then
            iFictiveStateShow = False
        ElseIf TypeOf FictiveStateShow Is Boolean Then
            iFictiveStateShow = CBool(FictiveStateShow)
        Else
            iFictiveStateShow = Val(FictiveStateShow.ToString) <> 0
        End If
        iFictiveState = If(IsDBNull(FictiveState) OrElse FictiveState Is Nothing, 0, Val(FictiveState.ToString))
    End Sub

    Public ReadOnly Property ID() As Integer
        Get
            Return iID
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return iName
        End Get
    End Property

    Public ReadOnly Property View() As Boolean
        Get
            Return iView
        End Get
    End Property

    Public ReadOnly Property FictiveStateShow() As Boolean
        Get
            Return iFictiveStateShow
        End Get
    End Property

    ''' <summary>
    ''' The quantity the e-shop shows for every item of this warehouse when FictiveStateShow is set.
    ''' </summary>
    Public ReadOnly Property FictiveState() As Double
        Get
            Return iFictiveState
        End Get
    End Property
End Class
