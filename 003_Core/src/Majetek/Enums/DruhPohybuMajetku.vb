Namespace Majetek.Enums
''' <summary>
''' enumerace s druhy pohybu majetku, ktery skutecne existuje v DF jako SELECT
''' </summary>
''' <remarks>
''' pri zmenach v DF zmenit i tento enum a MSDropDbMajPrDr</remarks>
Public Enum DruhPohybuMajetku
    ''' <summary>
    ''' Values run 1–8 without gaps; a default 0 matches no movement kind.
    ''' </summary>
    ZarazeniDoUzivani = 1
    TechnickeZhodnoceni = 2 'pouzivano v dodnotu ID>300 pri vypoctu odpisu
    ZvyseniCeny = 3
    SnizeniCeny = 4
    DanovyOdpis = 5
    OdpisZustatkoveCeny = 6
    Vyrazeni = 7
    PorizeniMajetku = 8

End Enum
End Namespace
