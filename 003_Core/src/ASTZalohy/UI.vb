' Looks up one row by its ID and returns either a set of its figures or one of its reference IDs.
' Each function opens a SqlDataReader on NETCore.Database.Connection and hands the reader and its
' command to Database.Close before returning. GetHodnotaKarty and GetStavKarty read the same
' AST_Karty row, the first for the value columns and the second for the MJ quantity columns. The
' ID lookups return -1 when no row matches, and GetIDASTKartyPolozkyDokladu reads the ID_ASTKarta
' column of a DOKLADY_Polozky row instead.
Imports Core.NETCore
Namespace ASTZalohy
Public Class UI
    ''' <summary>
    ''' Holds the value totals of one AST_Karty row. The Prijem and Vydej members are filled from
    ''' the Hodnota_Nakup and Hodnota_Prodej columns, so member and column names do not match.
    ''' </summary>
    Structure HodnotaKarty
        Dim HodnotaPrijem As Double
        Dim HodnotaVydej As Double
        Dim HodnotaVraceniZakaznik As Double
        Dim HodnotaVraceniDodavatel As Double
        Dim HodnotaZustatek As Double
    End Structure
    Public Shared Function GetHodnotaKarty(ByVal ID As Integer) As HodnotaKarty
        Dim cmd As New SqlClient.SqlCommand("SELECT * FROM AST_Karty WHERE ID=" & ID, NETCore.Database.Connection)
        Dim dtr As SqlClient.SqlDataReader
        dtr = cmd.ExecuteReader

        Dim Ret As HodnotaKarty
        If dtr.Read Then
            Ret.HodnotaPrijem = Database.cSysnum(dtr("Hodnota_Nakup"))
            Ret.HodnotaVydej = Database.cSysnum(dtr("Hodnota_Prodej"))

            Ret.HodnotaVraceniZakaznik = Database.cSysnum(dtr("Hodnota_Vraceni_Zakaznik"))
            Ret.HodnotaVraceniDodavatel = Database.cSysnum(dtr("Hodnota_Vraceni_Dodavatel"))

            Ret.HodnotaZustatek = Database.cSysnum(dtr("Hodnota_Zustatek"))
        Else
            Ret.HodnotaPrijem = 0
            Ret.HodnotaVydej = 0
            Ret.HodnotaVraceniZakaznik = 0

            Ret.HodnotaVraceniDodavatel = 0
            Ret.HodnotaZustatek = 0
        End If
        Database.Close(dtr, cmd)

        Return Ret
    End Function
    ''' <summary>
    ''' Quantity counterpart of HodnotaKarty, filled from the MJ_ columns with the same mapping:
    ''' Nakup to Prijem and Prodej to Vydej.
    ''' </summary>
    Structure StavKarty
        Dim MJPrijem As Double
        Dim MJVydej As Double
        Dim MJVraceniZakaznik As Double
        Dim MJVraceniDodavatel As Double
        Dim MJZustatek As Double
    End Structure
    Public Shared Function GetStavKarty(ByVal ID As Integer) As StavKarty
        Dim cmd As New SqlClient.SqlCommand("SELECT * FROM AST_Karty WHERE ID=" & ID, NETCore.Database.Connection)
        Dim dtr As SqlClient.SqlDataReader
        dtr = cmd.ExecuteReader

        Dim Ret As StavKarty
        If dtr.Read Then
            Ret.MJPrijem = Database.cSysnum(dtr("MJ_Nakup"))
            Ret.MJVydej = Database.cSysnum(dtr("MJ_Prodej"))

            Ret.MJVraceniZakaznik = Database.cSysnum(dtr("MJ_Vraceni_Zakaznik"))
            Ret.MJVraceniDodavatel = Database.cSysnum(dtr("MJ_Vraceni_Dodavatel"))

            Ret.MJZustatek = Database.cSysnum(dtr("MJ_Zustatek"))
        Else
            Ret.MJPrijem = 0
            Ret.MJVydej = 0
            Ret.MJVraceniZakaznik = 0

            Ret.MJVraceniDodavatel = 0
            Ret.MJZustatek = 0
        End If
        Database.Close(dtr, cmd)

        Return Ret
    End Function

    Public Shared Function GetIDPodprodukt(ByVal ID As Integer) As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT IDPodprodukt FROM AST_Karty WHERE ID=" & ID, NETCore.Database.Connection)
        Dim dtr As SqlClient.SqlDataReader
        dtr = cmd.ExecuteReader

        Dim Ret As Integer
        If dtr.Read Then
            ' The column value is assigned to Integer directly, without the Val step that
            ' GetIDASTKartyPolozkyDokladu uses.
            Ret = dtr("IDPodprodukt")
        Else
            Ret = -1
        End If
        Database.Close(dtr, cmd)

        Return Ret
    End Function

    Public Shared Function GetIDProdukt(ByVal ID As Integer) As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT IDProdukt FROM AST_Karty WHERE ID=" & ID, NETCore.Database.Connection)
        Dim dtr As SqlClient.SqlDataReader
        dtr = cmd.ExecuteReader

        Dim Ret As Integer
        If dtr.Read Then
            Ret = dtr("IDProdukt")
        Else
            Ret = -1
        End If
        Database.Close(dtr, cmd)

        Return Ret
    End Function


    Public Shared Function GetIDASTKartyPolozkyDokladu(ByVal IDPolozka As Integer) As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT ID_ASTKarta FROM DOKLADY_Polozky WHERE ID=" & IDPolozka, NETCore.Database.Connection)
        Dim dtr As SqlClient.SqlDataReader
        dtr = cmd.ExecuteReader

        Dim Ret As Integer
        If dtr.Read Then
            ' Val of the value plus an empty string turns a null ID_ASTKarta into 0. So 0 means
            ' the item exists but has no card, while -1 means no item row has that ID.
            Ret = Val(dtr("ID_ASTKarta") & "")
        Else
            Ret = -1
        End If
        Database.Close(dtr, cmd)

        Return Ret
    End Function

End Class
End Namespace
