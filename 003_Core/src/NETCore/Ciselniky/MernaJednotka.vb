' Used by its caller (CoreOld.ZasilkyADoklady.vb: CType(Ciselnik.GetItem(IDMernaJednotka), Ciselniky.MernaJednotka).ToString):
' a unit of measure of the a_Ciselnik code list, made from the unit's text as Ciselnik.GetItem returns it.
Namespace NETCore.Ciselniky
    Public Class MernaJednotka

        Private sNazev As String

        Public Sub New(ByVal Nazev As String)
            sNazev = Trim(Nazev & "")
        End Sub

        Public Shared Widening Operator CType(ByVal Nazev As String) As MernaJednotka
            Return New MernaJednotka(Nazev)
        End Operator

        Public Overrides Function ToString() As String
            Return sNazev
        End Function

    End Class
End Namespace
