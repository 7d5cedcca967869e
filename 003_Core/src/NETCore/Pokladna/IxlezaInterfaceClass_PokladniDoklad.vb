' Used by its caller (NETCore/Pokladna/PokladniDoklad.vb), like the sibling
' NETCore/PohledavkyBaliky/IxlezaInterfaceClass_BalikPohledavek.vb: the host's cash-document handler, handed in with
' PokladniDoklad.SetNew.
Namespace NETCore.Pokladna
Module IxlezaInterfaceClass_PokladniDoklad
    ''' <summary>
    ''' Late-bound reference that stays Nothing until PokladniDoklad.SetNew assigns it.
    ''' </summary>
    Public iInterfaceClass As Object = Nothing
End Module
End Namespace
