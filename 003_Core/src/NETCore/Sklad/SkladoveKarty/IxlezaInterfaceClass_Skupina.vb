' Used by its caller (NETCore/Sklad/SkladoveKarty/Skupina.vb): the host's stock-group
' screens, set through Skupina.SetNew, in the style of IxlezaInterfaceClass_Karta.
Namespace NETCore.Sklad.SkladoveKarty
Public Module IxlezaInterfaceClass_Skupina

    ''' <summary>
    ''' Declared without As, so it is typed Object and shared across the application.
    ''' </summary>
    Public iInterfaceClass_Skupina
End Module
End Namespace
