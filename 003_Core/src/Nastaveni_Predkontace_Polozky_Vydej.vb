' Used by its callers (Setting sctlSetUcto: Nacist(ID of the cost centre)): the default postings of item
' kind "Vydej" per cost centre (UCTO_SET_Predkontace_Polozky_Vydej, the rows Add_Predkontace_Polozky_Vydej edits).
Public Class Nastaveni_Predkontace_Polozky_Vydej
    Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

    Public Sub New()
        MyBase.New()
        Nastav("UCTO_SET_Predkontace_Polozky_Vydej", "ID_Stredisko")
    End Sub
End Class
