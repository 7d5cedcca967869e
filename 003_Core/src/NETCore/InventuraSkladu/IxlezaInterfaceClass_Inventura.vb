Imports Core.NETCore.InventuraSkladu

Namespace NETCore.InventuraSkladu
Public Module IxlezaInterfaceClass_Inventura
    ''' <summary>
    ''' Declared without a type, so calls on it bind late. Inventura.SetNew assigns it, and
    ''' Inventura.Add and Open use it.
    ''' </summary>
    Public iInterfaceClassInventura
End Module
End Namespace
