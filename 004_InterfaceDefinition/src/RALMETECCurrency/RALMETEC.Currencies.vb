Namespace RALMETECCurrency
''' <summary>
''' _NA is -1 and 0 is unassigned, so an unset Regions value matches no member.
''' </summary>
Public Enum Regions
    _NA = -1
    Tuzemsko = 1
    EU = 2
    Other = 3
End Enum

Public Structure CountryInfo
    Dim IDCountry As Integer
    Dim CountryName As String
End Structure

Public Structure RegionInfo
    ''' <summary>
    ''' IDRegion is typed as Regions, so a new RegionInfo starts at 0, which no member names.
    ''' </summary>
    Dim IDRegion As Regions
    Dim RegionName As String
End Structure

Public Structure CurrencyInfo
    Dim ID As Integer
    Dim Zkratka As String
    Dim Nazev As String
    Dim Format As String
    Dim Symbol As String
End Structure

''' <summary>
''' ExchnageRateSimple has a subset of ExchnageRate's fields: Koeficient, Kurz and Valid, but no
''' Prodej or Nakup fields.
''' </summary>
Public Structure ExchnageRateSimple
    Dim Koeficient As Double
    Dim Kurz As Double
    Dim Valid As Boolean
End Structure
Public Structure ExchnageRate
    Dim Koeficient As Double
    Dim Kurz As Double
    Dim KoeficientProdej As Double
    Dim KurzProdej As Double
    Dim KurzNakup As Double
    Dim Valid As Boolean
End Structure
End Namespace
