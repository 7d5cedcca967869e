Namespace RALMETECBasket
''' <summary>
''' Holds item count and prices twice over, in the default and the payment currency, each with and
''' without VAT.
''' </summary>
Public Structure BasketInfo
    Dim ItemsCount As Integer

    Dim ItemsPrice As Double
    Dim ItemsPriceInPaymentCurrency As Double

    Dim ItemsPriceInclVAT As Double
    Dim ItemsPriceInPaymentCurrencyInclVAT As Double

    Dim ItemsPriceTotal As Double
    Dim ItemsPriceTotalInPaymentCurrency As Double

    Dim ItemsPriceTotalInclVAT As Double
    Dim ItemsPriceTotalInPaymentCurrencyInclVAT As Double

    ''' <summary>
    ''' These currency records describe the default-currency and payment-currency amounts above.
    ''' </summary>
    Dim ItemsCurrencyDefault As RALMETECCurrency.CurrencyInfo
    Dim ItemsCurrencyPayment As RALMETECCurrency.CurrencyInfo
End Structure

End Namespace
