' Used by its callers (ctlPriceInfo, frmCopyDokladOptions2, sctlPartneri, frmBIReport,
' Sklad.Vydejka): the home currency, in which prices and documents are kept unless another is
' chosen. The rest of Currency is in WorldRegions.vb.
Namespace NETCore.WorldRegions
Partial Public Class Currency
	''' <summary>
	''' The home currency (the main trading currency of the settings).
	''' </summary>
	Public Shared ReadOnly Property Nativni() As CurrencyInfo
		Get
			Return CzechCurrency
		End Get
	End Property
End Class
End Namespace
