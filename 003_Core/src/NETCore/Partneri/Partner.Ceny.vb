' Used by its callers (Ceny.Prodejni.Zakaznika, ctlPriceInfo): a customer's pricing
' settings on SYSTEM_Kontakty: price level (CenovaSkupina → GLOBAL_Cenovehladiny), price area
' (ID_Area → GLOBAL_PriceAreas) and pricing regime (CenovyRezim). The rest of Partner is in Partner.vb.
Imports System.Data.SqlClient

Namespace NETCore.Partneri
    Partial Public Class Partner

        ''' <summary>
        ''' How a customer's selling price is built: discounts off the list price (MOC, the
        ''' default, stored 0) or the purchase price plus a markup (stored 1).
        ''' </summary>
        Public Enum CenovyRezimZakaznika
            Rabat_z_MOC = 0
            Marze_k_NC = 1
        End Enum

        ''' <summary>
        ''' Document groups a customer may have a default print report for (FrmTisk preselects it).
        ''' </summary>
        Public Enum DefaultReportGroup
            Vydejka = 1
        End Enum

        ''' <summary>
        ''' The customer's default report for a document group (SYSTEM_Kontakty.Tiskopis_&lt;group&gt;);
        ''' -1 when none is set.
        ''' </summary>
        Public Shared Function DefaultPrintReportForGroup(ByVal IDKontakt As Integer, ByVal Skupina As DefaultReportGroup) As Integer
            Return KontaktInt("Tiskopis_" & Skupina.ToString, IDKontakt, -1)
        End Function

        Private Shared Function KontaktInt(ByVal Sloupec As String, ByVal IDKontakt As Integer, ByVal Vychozi As Integer) As Integer
            Dim cmd As New SqlCommand("SELECT " & Sloupec & " FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            Try
                Dim o As Object = cmd.ExecuteScalar
                If o Is Nothing OrElse IsDBNull(o) Then Return Vychozi
                Return CInt(Val(o & ""))
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Function

        Private Shared Sub KontaktSet(ByVal Sloupec As String, ByVal IDKontakt As Integer, ByVal Hodnota As Object)
            Dim cmd As New SqlCommand("UPDATE SYSTEM_Kontakty SET " & Sloupec & "=@Hodnota WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDKontakt)
            cmd.Parameters.AddWithValue("@Hodnota", Hodnota)
            Try
                cmd.ExecuteNonQuery()
            Finally
                Global.Core.NETCore.Database.Close(cmd)
            End Try
        End Sub

        ''' <summary>
        ''' The customer's price level (SYSTEM_Kontakty.CenovaSkupina); 0 when none is set or the
        ''' contact is unknown.
        ''' </summary>
        Public Shared Property CenovaHladina(ByVal IDKontakt As Integer) As Integer
            Get
                If IDKontakt < 1 Then Return 0
                Return KontaktInt("CenovaSkupina", IDKontakt, 0)
            End Get
            Set(ByVal value As Integer)
                KontaktSet("CenovaSkupina", IDKontakt, value)
            End Set
        End Property

        ''' <summary>
        ''' The customer's price area (SYSTEM_Kontakty.ID_Area); -1, the basic area, when none is set.
        ''' </summary>
        Public Shared Property CenovaOblast(ByVal IDKontakt As Integer) As Integer
            Get
                If IDKontakt < 1 Then Return -1
                Return KontaktInt("ID_Area", IDKontakt, -1)
            End Get
            Set(ByVal value As Integer)
                KontaktSet("ID_Area", IDKontakt, value)
            End Set
        End Property

        ''' <summary>
        ''' The customer's pricing regime (SYSTEM_Kontakty.CenovyRezim), Rabat_z_MOC when none is set.
        ''' </summary>
        Public Shared Property CenovyRezim(ByVal IDKontakt As Integer) As CenovyRezimZakaznika
            Get
                If IDKontakt < 1 Then Return CenovyRezimZakaznika.Rabat_z_MOC
                Return CType(KontaktInt("CenovyRezim", IDKontakt, 0), CenovyRezimZakaznika)
            End Get
            Set(ByVal value As CenovyRezimZakaznika)
                KontaktSet("CenovyRezim", IDKontakt, CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Whether costs are re-invoiced to this partner (SYSTEM_Kontakty.Refakturace).
        ''' </summary>
        Public Shared Property Refakturace(ByVal IDKontakt As Integer) As Boolean
            Get
                Return KontaktInt("Refakturace", IDKontakt, 0) <> 0
            End Get
            Set(ByVal value As Boolean)
                KontaktSet("Refakturace", IDKontakt, IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The surcharge in percent added when re-invoicing (SYSTEM_Kontakty.Refakturace_Procenta).
        ''' </summary>
        Public Shared Property RefakturaceProcenta(ByVal IDKontakt As Integer) As Double
            Get
                Dim cmd As New SqlCommand("SELECT isnull(Refakturace_Procenta,0) FROM SYSTEM_Kontakty with (nolock) WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
                cmd.Parameters.AddWithValue("@ID", IDKontakt)
                Try
                    Dim o As Object = cmd.ExecuteScalar
                    If o Is Nothing OrElse IsDBNull(o) Then Return 0
                    Return Convert.ToDouble(o)
                Finally
                    Global.Core.NETCore.Database.Close(cmd)
                End Try
            End Get
            Set(ByVal value As Double)
                KontaktSet("Refakturace_Procenta", IDKontakt, value)
            End Set
        End Property
    End Class
End Namespace
