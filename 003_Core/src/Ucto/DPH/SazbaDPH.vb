' Used by its callers (NETCore/Sklad/Vydejka.vb, NETCore/Doklady/Vydane/Polozka.vb, Printing.Print):
' a VAT rate as the product group hands it out: the row of the rate table and its percentage.
Namespace Ucto.DPH

    Public Structure SazbaDPH
        ''' <summary>ID of the VAT rate row.</summary>
        Public IDSazba As Integer
        ''' <summary>The rate in percent (21 for 21 %).</summary>
        Public Sazba As Double

        Public Sub New(ByVal IDSazba As Integer, ByVal Sazba As Double)
            Me.IDSazba = IDSazba
            Me.Sazba = Sazba
        End Sub
    End Structure

End Namespace
