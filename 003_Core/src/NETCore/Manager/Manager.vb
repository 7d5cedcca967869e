' Kosik reads and writes the status and order ID of one SKLAD_Kosik row, picked by ID, with one
' SQL command per access. Manager forwards every interface method, late-bound, to the module field
' iInterfaceClass in this namespace. SetNew stores that target, so it must run before any
' forwarding call; otherwise the call is made on Nothing and throws.
Imports Core.NETCore.Manager

Namespace NETCore.Manager
    Public Class Kosik
        Public Enum BasketItemStates
            Nezpracovano = 0
            Zpracovano = 2
        End Enum


        ''' <summary>
        ''' A missing row reads as 0, which is Nezpracovano. The setter writes the enum's numeric
        ''' value.
        ''' </summary>
        Public Shared Property StavPolozky(ByVal ID As Integer) As BasketItemStates
            Get
                Dim Com As New SqlClient.SqlCommand("SELECT ID_Stav FROM SKLAD_Kosik WHERE ID=" & ID, Database.Connection)

                StavPolozky = Val(Com.ExecuteScalar & "")
                Database.Close(Com)
            End Get
            Set(ByVal value As BasketItemStates)
                Dim Com As New SqlClient.SqlCommand("UPDATE SKLAD_Kosik SET ID_Stav=" & value & " WHERE ID=" & ID, Database.Connection)
                Com.ExecuteNonQuery()
                Database.Close(Com)
            End Set
        End Property
        ''' <summary>
        ''' A missing row reads as 0.
        ''' </summary>
        Public Shared Property IDOjednavka(ByVal ID As Integer) As Integer
            Get
                Dim Com As New SqlClient.SqlCommand("SELECT ID_Objednavka FROM SKLAD_Kosik WHERE ID=" & ID, Database.Connection)

                IDOjednavka = Val(Com.ExecuteScalar & "")
                Database.Close(Com)
            End Get
            Set(ByVal value As Integer)
                Dim Com As New SqlClient.SqlCommand("UPDATE SKLAD_Kosik SET ID_Objednavka=" & value & " WHERE ID=" & ID, Database.Connection)
                Com.ExecuteNonQuery()
                Database.Close(Com)
            End Set
        End Property
    End Class
End Namespace

Namespace NETCore.Nabidky.Odberatele
    Public Module IxlezaInterfaceClass_Nabidky
        ''' <summary>
        ''' This is a separate field from the one in NETCore.Manager, and Manager never reads or
        ''' sets it.
        ''' </summary>
        Public iInterfaceClass As Object = Nothing

    End Module
End Namespace

Namespace NETCore.Manager
    Public Class Manager
        Implements IxlezaInterface_Manager


        ''' <summary>
        ''' Returns a fresh instance each time. All instances share the module-level target, so they
        ''' behave the same.
        ''' </summary>
        Public Shared ReadOnly Property GetInterface() As Manager
            Get
                Return New Manager
            End Get
        End Property
        ''' <summary>
        ''' Replaces the target for every Manager instance at once.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            iInterfaceClass = InterfaceClass
        End Sub

        Public Sub AddItemByGroup(ByVal IDSkupina As Integer) Implements IxlezaInterface_Manager.AddItemByGroup
            ' The member is resolved at run time, so the target needs a matching public method.
            iInterfaceClass.AddItemByGroup(IDSkupina)
        End Sub
        Public Sub AddItemByProduct(ByVal IDProdukt As Integer) Implements IxlezaInterface_Manager.AddItemByProduct
            iInterfaceClass.AddItemByProduct(IDProdukt)
        End Sub

        Public Sub ShowDefaultInterface() Implements IxlezaInterface_Manager.ShowDefaultInterface
            iInterfaceClass.ShowDefaultInterface()
        End Sub

        Public Sub ShowNewInterface() Implements IxlezaInterface_Manager.ShowNewInterface
            iInterfaceClass.ShowNewInterface()
        End Sub

        Public Sub ShowDefaultInterface(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer) Implements IxlezaInterface_Manager.ShowDefaultInterface
            iInterfaceClass.ShowDefaultInterface(IDPartner, IDProvozovna)
        End Sub

    End Class
End Namespace
