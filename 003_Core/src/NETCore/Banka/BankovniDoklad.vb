' Used by its callers (Add_Uhrada.vb) and its interface (IxlezaInterface_BankovniDoklad, Periody/Enums/Core.vb),
' in the pattern of NETCore/Pokladna/PokladniDoklad.vb: a bank document is a line of a bank statement
' (BANKA_Vypisy_Polozky, as read by Banky/UI.vb). Add, Open, Import and the partner view are the host's, handed in
' with SetNew; the amounts, currency and date are read here.
Namespace NETCore.Banka

    Module IxlezaInterfaceClass_BankovniDoklad
        ''' <summary>
        ''' Late-bound reference that stays Nothing until BankovniDoklad.SetNew assigns it.
        ''' </summary>
        Public iInterfaceClass As Object = Nothing
    End Module

    Public Class BankovniDoklad
        Implements IxlezaInterface_BankovniDoklad

        ''' <summary>
        ''' Each call returns a new instance; every instance forwards to the handler given to SetNew.
        ''' </summary>
        Public Shared ReadOnly Property GetInterface() As BankovniDoklad
            Get
                Return New BankovniDoklad
            End Get
        End Property

        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_BankovniDoklad.iInterfaceClass = InterfaceClass
        End Sub

        Public Function Add() As Integer Implements IxlezaInterface_BankovniDoklad.Add
            Return IxlezaInterfaceClass_BankovniDoklad.iInterfaceClass.Add()
        End Function

        Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_BankovniDoklad.Open
            IxlezaInterfaceClass_BankovniDoklad.iInterfaceClass.Open(ID)
        End Sub

        Public Sub Import() Implements IxlezaInterface_BankovniDoklad.Import
            IxlezaInterfaceClass_BankovniDoklad.iInterfaceClass.Import()
        End Sub

        Public Sub Show_ZavazkyPohledavky(ByVal IDPartner As Integer) Implements IxlezaInterface_BankovniDoklad.Show_ZavazkyPohledavky
            IxlezaInterfaceClass_BankovniDoklad.iInterfaceClass.Show_ZavazkyPohledavky(IDPartner)
        End Sub

        ''' <summary>
        ''' Amount of the statement line; 0 when the line is missing.
        ''' </summary>
        Public Shared ReadOnly Property Castka(ByVal ID As Integer) As Double
            Get
                Dim Hodnota As Object = Cti("Castka", ID)
                If Hodnota Is Nothing Then Return 0
                Return Database.cSysnum(Hodnota & "")
            End Get
        End Property

        ''' <summary>
        ''' Currency of the statement line: the currency of our own account it was booked on, else the line's own;
        ''' -1 when the line is missing.
        ''' </summary>
        Public Shared ReadOnly Property IDMena(ByVal ID As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT isnull(VlastniUcty.ID_Mena, BANKA_Vypisy_Polozky.ID_Mena) " & _
                                                    "FROM BANKA_Vypisy_Polozky LEFT OUTER JOIN GLOBAL_BankovniUcty VlastniUcty " & _
                                                    "ON VlastniUcty.CisloUctu_System=BANKA_Vypisy_Polozky.CisloUctu " & _
                                                    "WHERE BANKA_Vypisy_Polozky.ID=@ID", Database.Connection)
                cmd.Parameters.AddWithValue("@ID", ID)
                Dim Hodnota As Object = cmd.ExecuteScalar()
                Database.Close(cmd)
                If Hodnota Is Nothing OrElse IsDBNull(Hodnota) Then Return -1
                Return CInt(Val(Hodnota & ""))
            End Get
        End Property

        ''' <summary>
        ''' Date the money moved (Datum_Splatnost of the line); today when the line is missing.
        ''' </summary>
        Public Shared ReadOnly Property DatumVystaveni(ByVal ID As Integer) As Date
            Get
                Dim Hodnota As Object = Cti("Datum_Splatnost", ID)
                If Hodnota Is Nothing Then Return Now
                Return DateTime.mdDateTime.DateTimeFromString(Hodnota & "")
            End Get
        End Property

        Private Shared Function Cti(ByVal Sloupec As String, ByVal ID As Integer) As Object
            Dim cmd As New SqlClient.SqlCommand("SELECT " & Sloupec & " FROM BANKA_Vypisy_Polozky WHERE ID=@ID", Database.Connection)
            cmd.Parameters.AddWithValue("@ID", ID)
            Dim Hodnota As Object = cmd.ExecuteScalar()
            Database.Close(cmd)
            If Hodnota Is Nothing OrElse IsDBNull(Hodnota) Then Return Nothing
            Return Hodnota
        End Function

    End Class
End Namespace
