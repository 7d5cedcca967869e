' Used by its callers (Setting sctlSetUcto: Nacist()): the default postings of payments per payment form
' (UCTO_SET_Predkontace_Uhrady, the rows Add_Predkontace_Uhrada edits).
Public Class Nastaveni_Predkontace_Uhrada
    Inherits Global.Core.Setting.ActiveXControls.sctlTabulkaNastaveni

    Public Sub New()
        MyBase.New()
        Nastav("UCTO_SET_Predkontace_Uhrady")
    End Sub
End Class
