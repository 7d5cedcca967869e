Namespace RALMETECFinance
''' <summary>
''' Pairs a rate ID with its rate value, stored as a Double.
''' </summary>
Public Structure SazbaDPH
    Dim IDSazba As Integer
    Dim Sazba As Double
End Structure
End Namespace
