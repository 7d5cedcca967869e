' Used by its callers (Setting sctlSetUcto: Nacist(ID of the cost centre)): the default postings of item
' kind "Nakup" per cost centre (UCTO_SET_Predkontace_Polozky_Nakup, the rows Add_Predkontace_Polozky_Nakup edits).
Public Class Nastaveni_Predkontace_Polozky_Nakup
    Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

    Public Sub New()
        MyBase.New()
        Nastav("UCTO_SET_Predkontace_Polozky_Nakup", "ID_Stredisko")
    End Sub
End Class
