' Pairs a bank statement item with a document by recording a bank-transfer payment for it.
' Sparovat reads the item's amount, due date and currency, then passes them to
' Uhrady.Uhrada.AddNew together with the document ID and the statement item ID.
Imports System.Data.SqlClient

Namespace Banky
    Public Class UI

        Public Shared Function Sparovat(ByVal IDBankVypis As Integer, ByVal IDDoklad As Integer) As Boolean

            Dim cmd As New SqlCommand("SELECT " & vbTab & _
                                            "BANKA_Vypisy_Polozky.ID , " & _
                                            "               isnull(VlastniUcty.ID_Mena, BANKA_Vypisy_Polozky.ID_Mena) as ID_Mena , " & _
                                            "                BANKA_Vypisy_Polozky.Castka , " & _
                                            "                BANKA_Vypisy_Polozky.Datum_Splatnost " & _
                                            " FROM           BANKA_Vypisy_Polozky " & _
                                            "                LEFT OUTER JOIN " & _
                                            "                (SELECT * FROM GLOBAL_BankovniUcty) VlastniUcty " & _
                                            "                ON  VlastniUcty.CisloUctu_System=BANKA_Vypisy_Polozky.CisloUctu " & _
                                            " WHERE          BANKA_Vypisy_Polozky.ID=" & IDBankVypis _
                                      , NETCore.Database.Connection)
            Dim rdr As SqlDataReader
            rdr = cmd.ExecuteReader
            Try
            ' If no item has this ID, no payment is added and the function returns False, its
            ' default value.
            If rdr.Read Then
                ' Appending "" turns a DBNull value into an empty string before conversion.
                Dim dblCastka As Double = NETCore.Database.cSysnum(rdr.Item("Castka") & "")
                Dim dtDatum_Splatnost As Date = DateTime.mdDateTime.DateTimeFromString(rdr.Item("Datum_Splatnost") & "")
                Dim ID_Mena As Integer = CInt(Val(rdr.Item("ID_Mena") & ""))

                Uhrady.Uhrada.AddNew(dtDatum_Splatnost, Uhrady.ZpusobyUhrady.BankovniPrevod, IDDoklad, dblCastka, ID_Mena, IDBankVypis)
                Sparovat = True

            End If
            Finally
            ' Also runs when a conversion or AddNew throws, so the reader and command are closed
            ' before the exception propagates.
            NETCore.Database.Close(rdr, cmd)
            End Try
        End Function
    End Class
End Namespace
