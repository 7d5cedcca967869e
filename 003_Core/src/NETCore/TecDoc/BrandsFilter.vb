' Reads, adds and deletes rows of the TecDoc_BrandsFilter table, keyed by BrandNo. Each method
' builds its own command on the shared Database.Connection and hands it to Database.Close when
' done. The read returns only the brand numbers, as a Collection; the insert stores BrandName with
' a space in front.
Namespace NETCore.TecDoc

    Public Class BrandsFilter

        Public Shared Function GetBrandsColForBrandsFilter() As Collection
            Dim cmd As New SqlClient.SqlCommand("SELECT         BrandNo " & _
                                           "FROM           TecDoc_BrandsFilter ", Database.Connection)

            Dim result As SqlClient.SqlDataReader = cmd.ExecuteReader()

            Dim col As New Collection

            ' Each BrandNo is added without a key, so the Collection keeps the reader's row order
            ' and holds a number twice if the table does.
            Do While result.Read
                col.Add(result.Item("BrandNo"))
            Loop

            result.Close()

            Database.Close(cmd)

            GetBrandsColForBrandsFilter = col

        End Function

        Public Shared Sub Add(ByVal BrandNo As Integer, ByVal BrandName As String)
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO        TecDoc_BrandsFilter                    " & _
                                                            "(BrandNo ,                    " & _
                                                              "BrandName) " & _
                                                               "SELECT             " & BrandNo & ",                    @BrandName                    ", Database.Connection)
            ' A single space is put in front of the stored name, e.g. ABC is stored as ' ABC';
            ' VehicleManufacturers.Add does the same with ManuName.
            cmd.Parameters.AddWithValue("@BrandName", " " & BrandName)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Sub

        Public Shared Sub Delete(ByVal BrandNo As Integer)
            Dim cmd As New SqlClient.SqlCommand("DELETE TecDoc_BrandsFilter WHERE BrandNo=" & BrandNo, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Sub

    End Class
End Namespace
