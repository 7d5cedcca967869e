' Used by its callers (Setting sctlSetUcto: Nacist(ID of the cost centre)): the default postings of item
' kind "Prodej" per cost centre (UCTO_SET_Predkontace_Polozky_Prodej, the rows Add_Predkontace_Polozky_Prodej edits).
Public Class Nastaveni_Predkontace_Polozky_Prodej
    Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

    Public Sub New()
        MyBase.New()
        Nastav("UCTO_SET_Predkontace_Polozky_Prodej", "ID_Stredisko")
    End Sub
End Class
