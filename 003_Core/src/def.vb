' Build-variant flags (def.FlagCCSP, NETCore/BI/CompanyBussinesInfo), used by
' that caller. FlagCCSP marks the customer variant whose stock receipts name the paying contact
' (DOKLADY_Prijemky.ID_KontaktPlatce) instead of the supplier (ID_Dodavatel); this is the standard build, whose
' receipts carry ID_Dodavatel (db/parts/30-documents.sql).
Public NotInheritable Class def

    Public Const FlagCCSP As Boolean = False

    Private Sub New()
    End Sub

End Class
