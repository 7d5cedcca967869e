Option Compare Binary
Option Explicit On

Namespace Setting
#Region "CLASS SettingForCentralSync"
    ''' <summary>
    ''' Třída pro nastavení centrální synchronizace
    ''' </summary>
    Public Class SettingForCentralSync

    End Class
#End Region


End Namespace
