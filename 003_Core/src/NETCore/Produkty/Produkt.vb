' Used by its callers (Ceny.Prodejni.Zakaznika/Produktove, Produkty.Slucovani/IxlezaUI,
' ctlProductGroup, Polozka_Produkt, Sklad.Vydejka, Doklady.Vydane.Polozka, Printing.Print...):
' a product is a row of SKLAD_Produkty with ID_Level=2, one per product group (ID_Parent, a row
' with ID_Level=1) and supplier (ID_Dodavatel). Host screens come through SetNew.
Imports System.Data.SqlClient

Namespace NETCore.Produkty
    Public Class Produkt

        ''' <summary>
        ''' The host's product screens (late-bound, see IxlezaInterfaceClass_Produkt).
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            iInterfaceClass_Produkt = InterfaceClass
        End Sub

        Private Shared Function Scalar(ByVal SQL As String, ByVal ID As Integer) As Object
            Dim cmd As New SqlCommand(SQL, Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", ID)
            Try
                Dim o As Object = cmd.ExecuteScalar
                If o Is Nothing OrElse IsDBNull(o) Then Return Nothing
                Return o
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        ''' <summary>
        ''' The product group of a product (its ID_Parent). A group, or a row without a parent,
        ''' is its own group; an unknown ID gives -1.
        ''' </summary>
        Public Shared ReadOnly Property IDSkupina(ByVal IDProdukt As Integer) As Integer
            Get
                Dim cmd As New SqlCommand("SELECT isnull(ID_Level,1), isnull(ID_Parent,-1) FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
                cmd.Parameters.AddWithValue("@ID", IDProdukt)
                Dim rd As SqlDataReader = Nothing
                Try
                    rd = cmd.ExecuteReader
                    If Not rd.Read Then Return -1
                    If Val(rd(0) & "") = 2 AndAlso Val(rd(1) & "") > 0 Then Return CInt(Val(rd(1) & ""))
                    Return IDProdukt
                Finally
                    Global.Core.NETCore.Database.Close(rd, cmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' The supplier of a product (ID_Dodavatel), -1 when unknown.
        ''' </summary>
        Public Shared ReadOnly Property IDDodavatel(ByVal IDProdukt As Integer) As Integer
            Get
                Dim o As Object = Scalar("SELECT ID_Dodavatel FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDProdukt)
                If o Is Nothing Then Return -1
                Return CInt(Val(o & ""))
            End Get
        End Property

        ''' <summary>
        ''' The product of a group and supplier. With Create, a missing product is made under the
        ''' group (code, name and unit taken over from the group); otherwise -1.
        ''' </summary>
        Public Shared Function GetID(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer, ByVal Create As Boolean) As Integer
            If IDSkupina < 1 Then Return -1
            Dim cmd As New SqlCommand("SELECT TOP 1 ID FROM SKLAD_Produkty with (nolock) WHERE ID_Level=2 AND ID_Parent=@IDSkupina AND isnull(ID_Dodavatel,-1)=@IDDodavatel ORDER BY ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@IDSkupina", IDSkupina)
            cmd.Parameters.AddWithValue("@IDDodavatel", IDDodavatel)
            Try
                Dim o As Object = cmd.ExecuteScalar
                If o IsNot Nothing AndAlso Not IsDBNull(o) Then Return CInt(o)
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
            If Not Create Then Return -1
            ' the group has to exist
            If Scalar("SELECT ID FROM SKLAD_Produkty with (nolock) WHERE ID=@ID AND isnull(ID_Level,1)=1", IDSkupina) Is Nothing Then Return -1

            Dim NewID As Integer = Global.Core.NETCore.Database.NewID("SKLAD_Produkty")
            If NewID < 1 Then Return -1
            Dim up As New SqlCommand("UPDATE SKLAD_Produkty SET ID_Level=2, ID_Parent=@IDSkupina, ID_Dodavatel=@IDDodavatel, " &
                                     "Kod_Zbozi=(SELECT Kod_Zbozi FROM SKLAD_Produkty WHERE ID=@IDSkupina), " &
                                     "Nazev=(SELECT Nazev FROM SKLAD_Produkty WHERE ID=@IDSkupina), " &
                                     "ID_Typ=(SELECT ID_Typ FROM SKLAD_Produkty WHERE ID=@IDSkupina), " &
                                     "ID_MJ_Zakladni=(SELECT ID_MJ_Zakladni FROM SKLAD_Produkty WHERE ID=@IDSkupina), " &
                                     "Datum_Vytvoreni=GetDate() WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            up.Parameters.AddWithValue("@IDSkupina", IDSkupina)
            up.Parameters.AddWithValue("@IDDodavatel", IDDodavatel)
            up.Parameters.AddWithValue("@ID", NewID)
            Try
                up.ExecuteNonQuery()
            Finally
                Global.Core.NETCore.Database.Close(up)
            End Try
            Return NewID
        End Function

        ''' <summary>
        ''' True when the product's prices are locked against automatic recalculation (Price_Locked).
        ''' </summary>
        Public Shared Function Price_LockedCen(ByVal IDProdukt As Integer) As Boolean
            Return Val(Scalar("SELECT isnull(Price_Locked,0) FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDProdukt) & "") <> 0
        End Function

        ''' <summary>
        ''' The product's own code (Kod_Zbozi of the product row).
        ''' </summary>
        Public Shared Function KodProduktu(ByVal IDProdukt As Integer) As String
            Return (Scalar("SELECT Kod_Zbozi FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDProdukt) & "").Trim
        End Function

        ''' <summary>
        ''' The group's code followed by the supplier's shortcut (SYSTEM_Kontakty.JeDodavatel_Zkratka),
        ''' e.g. "0986424797 BOS".
        ''' </summary>
        Public Shared Function KodSkupiny_ZkratkaDodavatele(ByVal IDProdukt As Integer) As String
            Dim Kod As String = Skupina.KodSkupiny(IDSkupina(IDProdukt))
            Dim Zkratka As String = (Scalar("SELECT K.JeDodavatel_Zkratka FROM SKLAD_Produkty P with (nolock) JOIN SYSTEM_Kontakty K with (nolock) ON K.ID=P.ID_Dodavatel WHERE P.ID=@ID", IDProdukt) & "").Trim
            If Zkratka = "" Then Return Kod
            Return Kod & " " & Zkratka
        End Function

        ''' <summary>
        ''' The note printed on the product's price label (SKLAD_Produkty.Poznamka_Cenovka).
        ''' </summary>
        Public Shared Function PoznamkaProTiskCenovky(ByVal IDProdukt As Integer) As String
            Return (Scalar("SELECT Poznamka_Cenovka FROM SKLAD_Produkty with (nolock) WHERE ID=@ID", IDProdukt) & "").Trim
        End Function

        ''' <summary>
        ''' Deletes a product (a row of SKLAD_Produkty with ID_Level=2) with its prices. With Zeptat the
        ''' user confirms first. True when the row was deleted.
        ''' </summary>
        Public Shared Function Delete(ByVal IDProdukt As Integer, ByVal Zeptat As Boolean) As Boolean
            If IDProdukt < 1 Then Return False
            If Zeptat AndAlso MsgBox(KodSkupiny_ZkratkaDodavatele(IDProdukt), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return False
            Dim cmd As New SqlCommand("DELETE FROM SKLAD_Produkty_Ceny WHERE ID_Produkt=@ID; DELETE FROM SKLAD_Produkty WHERE ID=@ID AND ID_Level=2", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDProdukt)
            Try
                Return cmd.ExecuteNonQuery() > 0
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        Public Class Enums
            ''' <summary>
            ''' The card types of SKLAD_Produkty.ID_Typ: 1 to 4 are NETCore.Produkty.Enums.TypKarty;
            ''' Vazba is a card that exists only chained to other products (a surcharge card).
            ''' </summary>
            Public Enum TypeOfPLU
                Produkt = 1
                Sluzba = 2
                PodporaProdeje = 3
                Vyrobek = 4
                Vazba = 5
            End Enum
        End Class

#Region "Chained items and surcharges (SKLAD_Produkty_VazaneProdukty)"
        ''' <summary>
        ''' A card chained to a product: written as its own line (product or service) whenever the
        ''' product is sold, at price Cena.
        ''' </summary>
        Public Class ChainedItem
            Public IDProdukt As Integer
            Public IDTyp As Global.Core.NETCore.Produkty.Enums.TypKarty
            Public Cena As Double
            Public Nazev As String = ""
        End Class

        ''' <summary>
        ''' A surcharge of a product: a text line with its name and price tied to the product's line.
        ''' </summary>
        Public Class Priplatek
            Public Nazev As String = ""
            Public Cena As Double
        End Class

        ''' <summary>
        ''' Chained cards are the rows with ID_Typ 0 (a card of its own); with OnlyEshop only those
        ''' marked for the e-shop.
        ''' </summary>
        Public Shared Function HasChainedItems(ByVal IDProdukt As Integer, ByVal OnlyEshop As Boolean) As Boolean
            Return ChainedItems(IDProdukt, OnlyEshop).Count > 0
        End Function

        Public Shared Function ChainedItems(ByVal IDProdukt As Integer, ByVal OnlyEshop As Boolean) As List(Of ChainedItem)
            Dim l As New List(Of ChainedItem)
            Dim cmd As New SqlCommand("SELECT V.ID_Produkt_Vazany, isnull(P.ID_Typ,1) as ID_Typ, isnull(V.Cena,0) as Cena, isnull(P.Nazev,'') as Nazev " &
                                      "FROM SKLAD_Produkty_VazaneProdukty V with (nolock) LEFT JOIN SKLAD_Produkty P with (nolock) ON P.ID=V.ID_Produkt_Vazany " &
                                      "WHERE V.ID_Produkt=@ID AND isnull(V.ID_Typ,0)=0" & IIf(OnlyEshop, " AND isnull(V.Eshop,0)=1", "") & " ORDER BY V.ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDProdukt)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                While rd.Read
                    Dim i As New ChainedItem
                    i.IDProdukt = CInt(rd("ID_Produkt_Vazany"))
                    i.IDTyp = CType(CInt(Val(rd("ID_Typ") & "")), Global.Core.NETCore.Produkty.Enums.TypKarty)
                    i.Cena = Convert.ToDouble(rd("Cena"))
                    i.Nazev = rd("Nazev") & ""
                    l.Add(i)
                End While
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            Return l
        End Function

        ''' <summary>
        ''' Surcharges are the rows with ID_Typ other than 0: a name and a price of their own.
        ''' </summary>
        Public Shared Function Priplatky(ByVal IDProdukt As Integer) As List(Of Priplatek)
            Dim l As New List(Of Priplatek)
            Dim cmd As New SqlCommand("SELECT isnull(Nazev,'') as Nazev, isnull(Cena,0) as Cena FROM SKLAD_Produkty_VazaneProdukty with (nolock) WHERE ID_Produkt=@ID AND isnull(ID_Typ,0)<>0 ORDER BY ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDProdukt)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                While rd.Read
                    Dim p As New Priplatek
                    p.Nazev = rd("Nazev") & ""
                    p.Cena = Convert.ToDouble(rd("Cena"))
                    l.Add(p)
                End While
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            Return l
        End Function
#End Region
    End Class
End Namespace
