' Used by its callers (Setting sctlSetUcto: Nacist(ID of the cost centre)): the default postings of item
' kind "Prijem" per cost centre (UCTO_SET_Predkontace_Polozky_Prijem, the rows Add_Predkontace_Polozky_Prijem edits).
Public Class Nastaveni_Predkontace_Polozky_Prijem
    Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

    Public Sub New()
        MyBase.New()
        Nastav("UCTO_SET_Predkontace_Polozky_Prijem", "ID_Stredisko")
    End Sub
End Class
