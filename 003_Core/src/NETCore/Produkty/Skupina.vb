' Used by its callers (Ceny.Prodejni.Zakaznika/Produktove, Ceny.Nakupni, Produkty.Struktura,
' Prevodniky, GetZarazeni, ctlProductGroup, Sklad.Vydejka, Doklady, Printing.Print...): a product
' group is a row of SKLAD_Produkty with ID_Level=1 (the card shared by every supplier's product).
' It is classified by its name (ID_Nazev → SKLAD_CIS_Nazvy.ID_Sortiment → SKLAD_CIS_Sortimenty.ID_Skupina
' (a subgroup) → SKLAD_CIS_Produktoveskupiny.ID_Parent (a group)). Host screens come through SetNew.
Imports System.Data.SqlClient

Namespace NETCore.Produkty
    ''' <summary>
    ''' Instance members pass every call on to the object set through SetNew, while the shared
    ''' members read or write single columns of SKLAD_Produkty by ID. Each data method runs its
    ''' command on the shared connection and closes it in a Finally block.
    ''' </summary>
    Public Class Skupina
        Implements IxlezaInterface_Skupina

        ''' <summary>
        ''' Typed Object, so every call made on it is late-bound and checked only at run time. It
        ''' stays Nothing until SetNew is called, so SetNew must run before any host-screen member
        ''' is used.
        ''' </summary>
        Private Shared iInterfaceClass_Skupina As Object = Nothing ' IxlezaInterface_Skupina

        ''' <summary>
        ''' Where a group stands in the product structure, with the names of its levels; -1 and ""
        ''' for a level that is not set.
        ''' </summary>
        Public Structure ZarazeniSkupiny
            ''' <summary>
            ''' Zarazeni sets each ID together with its text, so in a structure it returns a text is
            ''' empty exactly when its ID is -1. A structure created directly with New holds 0 and
            ''' Nothing instead.
            ''' </summary>
            Dim IDNazev As Integer
            Dim IDSortiment As Integer
            Dim IDPPodskupina As Integer
            Dim IDPSkupina As Integer
            Dim TextNazev As String
            Dim TextSortiment As String
            Dim TextPPodskupina As String
            Dim TextPSkupina As String
        End Structure

#Region "Host screens"
        ''' <summary>
        ''' Each call gives a new instance, but all instances forward to the same shared host
        ''' object, so the choice of instance makes no difference.
        ''' </summary>
        Public Shared ReadOnly Property GetNew() As Skupina
            Get
                Return New Skupina
            End Get
        End Property

        ''' <summary>
        ''' Replaces the host object for every instance, including those created before this call.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            iInterfaceClass_Skupina = InterfaceClass
        End Sub

        Public Sub Add() Implements IxlezaInterface_Skupina.Add
            iInterfaceClass_Skupina.Add()
        End Sub

        ''' <summary>
        ''' Whatever the host returns is converted to Integer by the declared return type.
        ''' </summary>
        Public Function Add(ByVal Typ As Enums.TypKarty, ByVal ShowWizard As Boolean) As Integer Implements IxlezaInterface_Skupina.Add
            Return iInterfaceClass_Skupina.Add(Typ, ShowWizard)
        End Function

        Public Function AddGroupFastMode(ByVal Predict_CisloSkupiny As String, ByVal Predict_CisloDodavatele As String, ByVal Predict_CisloTecDoc As String, ByVal Predict_IDDodavatel As Integer, ByVal Predict_Nazev As String, ByVal Predict_NC As Double, ByVal Predict_CreateProduct As Boolean, ByVal AllowOpen As Boolean, ByVal Open As Boolean) As Integer Implements IxlezaInterface_Skupina.AddGroupFastMode
            Return iInterfaceClass_Skupina.AddGroupFastMode(Predict_CisloSkupiny, Predict_CisloDodavatele, Predict_CisloTecDoc, Predict_IDDodavatel, Predict_Nazev, Predict_NC, Predict_CreateProduct, AllowOpen, Open)
        End Function

        Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Skupina.Open
            iInterfaceClass_Skupina.Open(ID)
        End Sub

        ''' <summary>
        ''' The replacement is found entirely by the host object.
        ''' </summary>
        Public Function GetReplacement(ByVal IDSkupina As Integer, ByVal IDPartner As Integer) As Integer Implements IxlezaInterface_Skupina.GetReplacement
            Return iInterfaceClass_Skupina.GetReplacement(IDSkupina, IDPartner)
        End Function
#End Region

#Region "Data"
        ''' <summary>
        ''' Returns Nothing both when no row matches and when the column is NULL, so callers cannot
        ''' tell these apart. The getters below append "" to that Nothing, so a missing ID reads as
        ''' "".
        ''' </summary>
        Private Shared Function Scalar(ByVal SQL As String, ByVal ID As Integer) As Object
            Dim cmd As New SqlCommand(SQL, Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", ID)
            Try
                Dim o As Object = cmd.ExecuteScalar
                ' ExecuteScalar gives Nothing when there is no row and DBNull when the column is
                ' NULL. Both are turned into Nothing here.
                If o Is Nothing OrElse IsDBNull(o) Then Return Nothing
                Return o
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        Private Shared Sub Execute(ByVal SQL As String, ByVal ID As Integer, ByVal Value As Object)
            Dim cmd As New SqlCommand(SQL, Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", ID)
            ' A Nothing value is sent as DBNull, so the column is set to NULL. For example,
            ' EshopDescription = Nothing clears the description.
            cmd.Parameters.AddWithValue("@Value", If(Value, DBNull.Value))
            Try
                cmd.ExecuteNonQuery()
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Sub

        ''' <summary>
        ''' A group is given by its code (Kod_Zbozi) and its brand (TecDoc_BrandName, as the import matches groups); -1 when there is none.
        ''' An empty brand matches a group without a brand.
        ''' </summary>
        Public Shared Function GetID(ByVal KodSkupiny As String, ByVal Vyrobce As String) As Integer
            ' isnull(ID_Level,1)=1 also treats a row without a level as a group. When the code and
            ' brand occur more than once, TOP 1 with ORDER BY ID picks the lowest ID. Both inputs
            ' are trimmed and Nothing becomes "". For example, GetID(" 123 ", Nothing) looks for
            ' code "123" with an empty or NULL brand.
            Dim cmd As New SqlCommand("SELECT TOP 1 ID FROM SKLAD_Produkty with (nolock) WHERE isnull(ID_Level,1)=1 AND Kod_Zbozi=@Kod AND isnull(TecDoc_BrandName,'')=@Znacka ORDER BY ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Kod", (KodSkupiny & "").Trim)
            cmd.Parameters.AddWithValue("@Znacka", (Vyrobce & "").Trim)
            Try
                Dim o As Object = cmd.ExecuteScalar
                If o Is Nothing OrElse IsDBNull(o) Then Return -1
                Return CInt(o)
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        Public Shared Function KodSkupiny(ByVal IDSkupina As Integer) As String
            ' None of these getters filters on ID_Level, so any SKLAD_Produkty row returns its
            ' value, not only group rows.
            Return (Scalar("SELECT Kod_Zbozi FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        Public Shared Function Nazev(ByVal IDSkupina As Integer) As String
            Return (Scalar("SELECT Nazev FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        Public Shared Function Nazev2(ByVal IDSkupina As Integer) As String
            Return (Scalar("SELECT Nazev_2 FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        Public Shared Function Znacka(ByVal IDSkupina As Integer) As String
            Return (Scalar("SELECT TecDoc_BrandName FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        ''' <summary>
        ''' The turnover class letters of the group (IdentifA/B/C).
        ''' </summary>
        Public Shared Function IdentA(ByVal IDSkupina As Integer) As String
            ' Gives "" both when the slot is NULL and when the ID has no row.
            Return (Scalar("SELECT IdentifA FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        Public Shared Function IdentB(ByVal IDSkupina As Integer) As String
            Return (Scalar("SELECT IdentifB FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        Public Shared Function IdentC(ByVal IDSkupina As Integer) As String
            Return (Scalar("SELECT IdentifC FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "").Trim
        End Function

        ''' <summary>
        ''' The group's basic unit (ID_MJ_Zakladni, an a_Ciselnik row), -1 when not set.
        ''' </summary>
        Public Shared Function MernaJednotka_Zakladni(ByVal IDSkupina As Integer) As Integer
            ' Only a NULL or a missing row gives -1. A stored 0 comes back as 0.
            Dim o As Object = Scalar("SELECT ID_MJ_Zakladni FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina)
            If o Is Nothing Then Return -1
            Return CInt(Val(o & ""))
        End Function

        ''' <summary>
        ''' The VAT rate of the group (ID_SazbaDPH → GLOBAL_DPH_Sazby); IDSazba -1 and 0 % when none.
        ''' </summary>
        Public Shared Function DPHSazba(ByVal IDSkupina As Integer) As Ucto.DPH.SazbaDPH
            ' The inner JOIN drops a group whose ID_SazbaDPH is unset or not found in
            ' GLOBAL_DPH_Sazby, which leads to the (-1, 0) result below. A rate row with a NULL
            ' Sazba gives 0 % through isnull.
            Dim cmd As New SqlCommand("SELECT S.ID, isnull(S.Sazba,0) as Sazba FROM SKLAD_Produkty P with (nolock) JOIN GLOBAL_DPH_Sazby S with (nolock) ON S.ID=P.ID_SazbaDPH WHERE P.ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDSkupina)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                ' Returning from inside Try still runs the Finally block, so the reader and
                ' command are closed on both paths.
                If rd.Read Then Return New Ucto.DPH.SazbaDPH(CInt(rd("ID")), Convert.ToDouble(rd("Sazba")))
                Return New Ucto.DPH.SazbaDPH(-1, 0)
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
        End Function

        ''' <summary>
        ''' The reference-price rule set on the group's level (IDRCRule), -1 when none.
        ''' </summary>
        Public Shared Function IDRCRule(ByVal IDSkupina As Integer) As Integer
            ' As with the basic unit, -1 comes only from NULL or a missing row.
            Dim o As Object = Scalar("SELECT IDRCRule FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina)
            If o Is Nothing Then Return -1
            Return CInt(Val(o & ""))
        End Function

        ''' <summary>
        ''' True when the group has replacements (Has_Replacing).
        ''' </summary>
        Public Shared Property ReplacingState(ByVal IDSkupina As Integer) As Boolean
            Get
                ' isnull makes NULL count as False. A missing row gives "", which Val reads as 0,
                ' also False. Any non-zero value counts as True.
                Return Val(Scalar("SELECT isnull(Has_Replacing,0) FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & "") <> 0
            End Get
            Set(ByVal value As Boolean)
                ' The column is written as the integer 1 or 0.
                Execute("UPDATE SKLAD_Produkty SET Has_Replacing=@Value WHERE ID=@ID", IDSkupina, IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The group's description shown in the e-shop (Eshop_Popis).
        ''' </summary>
        Public Shared Property EshopDescription(ByVal IDSkupina As Integer) As String
            Get
                ' Unlike the other text getters this value is not trimmed. NULL or a missing row
                ' gives "".
                Return Scalar("SELECT Eshop_Popis FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDSkupina) & ""
            End Get
            Set(ByVal value As String)
                Execute("UPDATE SKLAD_Produkty SET Eshop_Popis=@Value WHERE ID=@ID", IDSkupina, value)
            End Set
        End Property

        ''' <summary>
        ''' Deletes a product group (a row of SKLAD_Produkty with ID_Level=1) with its OEM links. A group
        ''' that still has products is kept. True when the row was deleted.
        ''' </summary>
        Public Shared Function Delete(ByVal IDSkupina As Integer) As Boolean
            ' IDs below 1 are rejected before any query runs.
            If IDSkupina < 1 Then Return False
            ' Only level-2 rows whose parent is this ID block the delete. Val turns a missing
            ' result into 0.
            If Val(Scalar("SELECT count(*) FROM SKLAD_Produkty with (nolock) WHERE ID_Parent=@ID AND ID_Level=2", IDSkupina) & "") > 0 Then Return False
            ' Both statements run in one batch. The OEM links go first, and the row itself is
            ' deleted only when its level is 1 or unset.
            Dim cmd As New SqlCommand("DELETE FROM CROSS_Connection WHERE ID_Produkt=@ID; DELETE FROM SKLAD_Produkty WHERE ID=@ID AND isnull(ID_Level,1)=1", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDSkupina)
            Try
                Return cmd.ExecuteNonQuery() > 0
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' The group's place in the structure through its name.
        ''' </summary>
        Public Shared Function Zarazeni(ByVal IDSkupina As Integer) As ZarazeniSkupiny
            ' The defaults are set first, so every level the join does not reach keeps -1 and "".
            Dim z As New ZarazeniSkupiny
            z.IDNazev = -1 : z.IDSortiment = -1 : z.IDPPodskupina = -1 : z.IDPSkupina = -1
            z.TextNazev = "" : z.TextSortiment = "" : z.TextPPodskupina = "" : z.TextPSkupina = ""
            ' LEFT JOINs follow the chain name → assortment → subgroup → group. The chain stops at
            ' the first missing link. For example, a name without an assortment fills only IDNazev
            ' and TextNazev.
            Dim cmd As New SqlCommand("SELECT N.ID as IDNazev, N.Nazev as TNazev, S.ID as IDSortiment, S.Nazev as TSortiment, " &
                                      "PP.ID as IDPodskupina, PP.Nazev as TPodskupina, PS.ID as IDSkupina, PS.Nazev as TSkupina " &
                                      "FROM SKLAD_Produkty P with (nolock) " &
                                      "LEFT JOIN SKLAD_CIS_Nazvy N with (nolock) ON N.ID=P.ID_Nazev " &
                                      "LEFT JOIN SKLAD_CIS_Sortimenty S with (nolock) ON S.ID=N.ID_Sortiment " &
                                      "LEFT JOIN SKLAD_CIS_Produktoveskupiny PP with (nolock) ON PP.ID=S.ID_Skupina " &
                                      "LEFT JOIN SKLAD_CIS_Produktoveskupiny PS with (nolock) ON PS.ID=PP.ID_Parent " &
                                      "WHERE P.ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDSkupina)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                ' An ID with no row returns the structure with all defaults.
                If rd.Read Then
                    ' In a single-line If, every statement after the colon also belongs to the
                    ' Then. The ID and its text are therefore set only together.
                    If Not IsDBNull(rd("IDNazev")) Then z.IDNazev = CInt(rd("IDNazev")) : z.TextNazev = (rd("TNazev") & "").Trim
                    If Not IsDBNull(rd("IDSortiment")) Then z.IDSortiment = CInt(rd("IDSortiment")) : z.TextSortiment = (rd("TSortiment") & "").Trim
                    If Not IsDBNull(rd("IDPodskupina")) Then z.IDPPodskupina = CInt(rd("IDPodskupina")) : z.TextPPodskupina = (rd("TPodskupina") & "").Trim
                    If Not IsDBNull(rd("IDSkupina")) Then z.IDPSkupina = CInt(rd("IDSkupina")) : z.TextPSkupina = (rd("TSkupina") & "").Trim
                End If
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            Return z
        End Function

        ''' <summary>
        ''' After the structure changed (a level removed or merged): every group takes its
        ''' assortment, subgroup and group again from its name (SKLAD_Produkty.ID_Sortiment,
        ''' ID_Podskupina, ID_Skupina); a group whose name is gone loses its name.
        ''' </summary>
        Public Shared Sub AktulizovatPrirazeniNazvu()
            ' The four statements must run in this order, because each one reads the column the
            ' statement before it wrote. They update every row of SKLAD_Produkty, since there is
            ' no ID_Level filter. For example, a deleted name sets ID_Nazev to -1. The assortment
            ' subquery then finds nothing, so ID_Sortiment becomes -1, and ID_Podskupina and
            ' ID_Skupina follow as -1.
            Dim cmd As New SqlCommand("UPDATE SKLAD_Produkty SET ID_Nazev=-1 WHERE isnull(ID_Nazev,-1)>0 AND ID_Nazev NOT IN (SELECT ID FROM SKLAD_CIS_Nazvy); " &
                                      "UPDATE SKLAD_Produkty SET ID_Sortiment=isnull((SELECT N.ID_Sortiment FROM SKLAD_CIS_Nazvy N WHERE N.ID=SKLAD_Produkty.ID_Nazev),-1); " &
                                      "UPDATE SKLAD_Produkty SET ID_Podskupina=isnull((SELECT S.ID_Skupina FROM SKLAD_CIS_Sortimenty S WHERE S.ID=SKLAD_Produkty.ID_Sortiment),-1); " &
                                      "UPDATE SKLAD_Produkty SET ID_Skupina=isnull((SELECT G.ID_Parent FROM SKLAD_CIS_Produktoveskupiny G WHERE G.ID=SKLAD_Produkty.ID_Podskupina),-1)", Global.Core.NETCore.Database.Connection)
            Try
                cmd.ExecuteNonQuery()
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Sub
#End Region
    End Class
End Namespace
