' Used by its caller (Mzdy/Vyplata.vb): the kind of stock document (DOKLADY_Prijemky.ID_Typ) that the
' payroll turnover queries count. An invoiced sale leaves the store as an issue, so IssuedInvoice is the issue
' code of Sklad.Enums.DruhPohybu.
Namespace NETCore.DocumentsCore
    Public Class HdDocumentsCommons
        Public Enum TypeHd As Integer
            IssuedInvoice = Global.Core.Sklad.Enums.DruhPohybu.Vydej
        End Enum
    End Class
End Namespace
