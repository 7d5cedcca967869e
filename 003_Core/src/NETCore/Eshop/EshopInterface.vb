' Forwards eshop calls to one object that SetNew stores in IxlezaInterfaceClass_Eshop. Each
' GetInterface call returns a new wrapper, and all wrappers share that object.
Namespace NETCore.Eshop
    Public Module IxlezaInterfaceClass_Eshop
        Public iInterfaceClass As Object = Nothing
    End Module
    Public Class EshopInterface
        Implements Core.NETCore.Eshop.IxlezaInterface_Eshop
        Public Shared ReadOnly Property GetInterface() As NETCore.Eshop.EshopInterface
            Get
                Return New EshopInterface
            End Get
        End Property

        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Eshop.iInterfaceClass = InterfaceClass
        End Sub
#Region "Designer"
        Public Sub BrandConfiguration(ByVal IDPartner As Integer) Implements Core.NETCore.Eshop.IxlezaInterface_Eshop.BrandConfiguration
            ' Late-bound on Object and resolved at run time, so the stored object needs a
            ' BrandConfiguration method that accepts the partner ID.
            IxlezaInterfaceClass_Eshop.iInterfaceClass.BrandConfiguration(IDPartner)
        End Sub


#End Region

    End Class
End Namespace
