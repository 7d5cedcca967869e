' Basis for calculating a selling price, with the values 1, 2 and 5.
Namespace Enums
Public Enum ZpusobVypoctuProdejniCeny
    zPultoveCeny = 1
    zNakupniCeny = 2
    zPevnychCen = 5
End Enum
End Namespace
