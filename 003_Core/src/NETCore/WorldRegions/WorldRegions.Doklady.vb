' Used by its callers (NETCore/Doklady/Vydane/Doklad.vb, Objednavky/Dodavatele/Objednavka.vb,
' Doklady/Importy/ImportZavazekPohledavka.vb): the company's own country and its main trading currency (Setting.SettingForMenaKurz.HlavniObchodniMena), as the currency record
' of WorldRegions.Currency. The other halves of both classes are in WorldRegions.vb.
Namespace NETCore.WorldRegions

    Partial Public Class Country
        ''' <summary>
        ''' The country of the company (GLOBAL_SidloFirmy.ADR_Stat), given to partners created without one.
        ''' </summary>
        Public Shared ReadOnly Property DefaultCountry() As Integer
            Get
                Return UcetniJednotkaCzID
            End Get
        End Property
    End Class

    Partial Public Class Currency
        ''' <summary>
        ''' The main trading currency of the company.
        ''' </summary>
        Public Shared ReadOnly Property MainCurrency() As CurrencyInfo
            Get
                Return Currency(Global.Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
            End Get
        End Property

        Public Shared Function GetDefaultCurrency() As CurrencyInfo
            Return MainCurrency
        End Function

    End Class

End Namespace
