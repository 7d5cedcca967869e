''' <summary>
''' Numbers the connector kinds from 1, so the default 0 names none of them.
''' </summary>
Public Enum ConnectorTypes
    IxleZa = 1
    APSi = 2
    IxlezaLite = 3
    IxlezaLiteGenei = 4
End Enum
