' Gathers TecDoc helpers. TecDocInterface forwards SearchCar and SearchNumber to the object last
' passed to SetNew, which is kept in the module field iInterfaceClass, so SetNew has to run before
' either call. UI opens the brand picker dialog, looks up and adds brands in TecDoc_Brands, and
' keeps per-session article rows in SHOP_TecDocConnector; InsertTecDocConnection checks TestExist
' first so that the same article and brand are not added twice to a session. AddDynamicAdress
' sends a request to the configured eshop URL and ignores any failure.
Imports Core.TecDocProxy
Imports Core.Setting

Namespace NETCore.TecDoc


    Public Module IxlezaInterfaceClass_TecDoc


        ''' <summary>
        ''' Declared As Object, so the calls made on it are resolved at run time and a missing
        ''' method fails only when it is called. Until SetNew runs it is Nothing, and SearchCar or
        ''' SearchNumber then throws NullReferenceException.
        ''' </summary>
        Public iInterfaceClass As Object = Nothing
    End Module

    Public Class TecDocInterface
        Implements IxlezaInterface_TecDoc
        ''' <summary>
        ''' Builds a new instance on each access. The instances hold no state of their own and all
        ''' share iInterfaceClass, so it does not matter which one is used.
        ''' </summary>
        Public Shared ReadOnly Property GetInterface() As TecDocInterface
            Get
                Return New TecDocInterface
            End Get
        End Property
        ''' <summary>
        ''' InterfaceClass has no declared type and is stored as Object; replacing it redirects the
        ''' calls of every TecDocInterface instance.
        ''' </summary>
        Public Shared Sub SetNew(ByVal InterfaceClass)
            iInterfaceClass = InterfaceClass
        End Sub

        Public Sub SearchCar(ByVal Manufacturer As String) Implements IxlezaInterface_TecDoc.SearchCar
            iInterfaceClass.SearchCar(Manufacturer)
        End Sub

        Public Sub SearchNumber(ByVal Number As String) Implements IxlezaInterface_TecDoc.SearchNumber
            iInterfaceClass.SearchNumber(Number)
        End Sub
    End Class

    Public Class UI

        ''' <summary>
        ''' Nahraje značku
        ''' </summary>
        Public Shared Function GetBrand(ByVal SelectedID As Integer) As TecDocBrand
            ' Nacist gets SelectedID before the modal dialog opens; TecDocBrand is read after
            ' ShowDialog returns and before Using disposes the form.
            Using fGet As New frmGetTecDocBrand
                fGet.Nacist(SelectedID)
                fGet.ShowDialog()
                Return fGet.TecDocBrand
            End Using
        End Function

        ''' <summary>
        ''' Nahraje značku
        ''' </summary>
        Public Shared Function GetBrand(ByVal FindBrandName As String, ByVal Metod As Enums.MetodaHledani) As TecDocBrand
            Using fGet As New frmGetTecDocBrand
                fGet.Nacist(FindBrandName, Metod)
                fGet.ShowDialog()
                Return fGet.TecDocBrand
            End Using
        End Function

        ''' <summary>
        ''' Compares the trimmed name with LIKE, so % and _ in BrandName act as wildcards, and when
        ''' several rows match, ExecuteScalar returns the TecDoc_ID of the first one. With no row
        ''' the scalar is Nothing: &amp; "" makes it an empty string, Val makes that 0, and the
        ''' method returns -1. Any result below 1 is reported as -1.
        ''' </summary>
        Public Shared Function GetBrandID(ByVal BrandName As String) As Integer
            Dim cmd As New SqlClient.SqlCommand("SELECT TecDoc_ID FROM TECDOC_Brands WHERE Name Like @Name", Database.Connection)
            cmd.Parameters.AddWithValue("@Name", Trim(BrandName))

            Dim result As Integer = Val(cmd.ExecuteScalar() & "")
            Database.Close(cmd)
            If result < 1 Then Return -1

            Return result

        End Function

        ''' <summary>
        ''' Removes every SHOP_TecDocConnector row of the session; GUID &amp; "" sends an empty
        ''' string when GUID is Nothing.
        ''' </summary>
        Public Shared Sub ClearSession(ByVal GUID As String)
            Dim cmd As New SqlClient.SqlCommand("DELETE SHOP_TecDocConnector WHERE SessionGUID=@SessionGUID", Database.Connection)
            cmd.Parameters.AddWithValue("@SessionGUID", GUID & "")
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

        End Sub
        ''' <summary>
        ''' Adds at most one row per SessionGUID, articleNo and brandID, because a call whose three
        ''' values already exist ends at TestExist and inserts nothing. PageID is written as 0.
        ''' </summary>
        Public Shared Sub InsertTecDocConnection(ByVal SessionGUID As String, ByVal Kod As String, ByVal articleNo As String, ByVal brandID As Integer, ByVal brandName As String, ByVal genericArticleName As String, ByVal articleId As String, ByVal articleLinkId As Integer, ByVal ManufactID As Integer, ByVal ModelID As Integer)

            If TestExist(SessionGUID, articleNo, brandID) Then Exit Sub
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO        SHOP_TecDocConnector                    " & _
                                                            "(SessionGUID ,                    " & _
                                                              "PageID,                    " & _
                                                              "Kod,                    " & _
                                                              "articleNo,                    " & _
                                                              "brandID,                    " & _
                                                              "brandName,                    " & _
                                                              "genericArticleName,                    " & _
                                                              "articleId,                    " & _
                                                              "articleLinkId,                    " & _
                                                              "ManufactID,                    " & _
                                                              "ModelID) " & _
                                                               "SELECT             @SessionGUID,                    " & _
                                                               "" & 0 & ",                    replace(replace(replace(replace(replace(@Kod,' ',''),'-',''),'-',''),'.',''),',',''),                    @articleNo,                    " & brandID & ",                    @brandName,                    @genericArticleName,                    @articleId,                    " & articleLinkId & ",                    " & ManufactID & ",                    " & ModelID & "                    ", Database.Connection)
            cmd.Parameters.AddWithValue("@SessionGUID", SessionGUID & "")
            ' Kod is passed unchanged, and the nested replace calls in the INSERT remove spaces,
            ' hyphens, dots and commas, so 'AB-12.3, 4' is stored as 'AB1234'.
            cmd.Parameters.AddWithValue("@Kod", Kod & "")
            cmd.Parameters.AddWithValue("@articleNo", articleNo & "")
            cmd.Parameters.AddWithValue("@brandName", brandName & "")
            cmd.Parameters.AddWithValue("@genericArticleName", genericArticleName & "")
            cmd.Parameters.AddWithValue("@articleId", articleId & "")
            cmd.ExecuteNonQuery()
            cmd.Connection.Close()

        End Sub
        ''' <summary>
        ''' Counts the rows with this session, article number and brand; any count above 0 gives
        ''' True. Val of the scalar &amp; "" treats a missing result as 0.
        ''' </summary>
        Public Shared Function TestExist(ByVal SessionGUID As String, ByVal articleNo As String, ByVal BrandID As Integer) As Boolean
            Dim cmd As New SqlClient.SqlCommand("SELECT         count(*) " & _
                                            "FROM           SHOP_TecDocConnector " & _
                                            "WHERE          SessionGUID=@SessionGUID AND " & _
                                                             "articleNo=@articleNo AND " & _
                                                             "BrandID=" & BrandID & "                   ", Database.Connection)
            cmd.Parameters.AddWithValue("@SessionGUID", SessionGUID & "")
            cmd.Parameters.AddWithValue("@articleNo", articleNo & "")

            Dim result As Boolean = IIf(Val(cmd.ExecuteScalar() & "") > 0, True, False)
            Database.Close(cmd)
            Return result
        End Function

        ''' <summary>
        ''' True when at least one TecDoc_Brands row has this TecDoc_ID; only the first row is read.
        ''' </summary>
        Public Shared Function TestBrandExist(ByVal TecDocID As Integer) As Boolean
            Dim cmd As New SqlClient.SqlCommand("SELECT ID FROM TecDoc_Brands WHERE TecDoc_ID=" & Val(TecDocID & "") & "", Database.Connection)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Dim result As Boolean = IIf(dr.Read = True, True, False)
            Database.Close(dr, cmd)
            Return result
        End Function

        ''' <summary>
        ''' Same test by name, using LIKE on the trimmed text, so wildcards in Name widen the match
        ''' just as they do in GetBrandID.
        ''' </summary>
        Public Shared Function TestBrandExist(ByVal Name As String) As Boolean

            Dim cmd As New SqlClient.SqlCommand("SELECT ID FROM TecDoc_Brands where Name Like @Name ", Database.Connection)
            cmd.Parameters.AddWithValue("@Name", Trim(Name & ""))
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Dim result As Boolean = IIf(dr.Read = True, True, False)
            Database.Close(dr, cmd)
            Return result
        End Function


        ''' <summary>
        ''' Takes an ID from Database.NewID and sets TecDoc_ID and Name on the TecDoc_Brands row
        ''' with that ID. If no row has that ID, the UPDATE changes nothing.
        ''' </summary>
        Public Shared Sub AddBrand(ByVal TecDocID As Integer, ByVal Name As String)
            Dim ID As Integer = Database.NewID("TecDoc_Brands")
            Dim cmd As New SqlClient.SqlCommand("UPDATE TecDoc_Brands SET TecDoc_ID=" & TecDocID & ", Name=@Name WHERE ID=" & ID, Database.Connection)
            cmd.Parameters.AddWithValue("@Name", Name & "")
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Sub

        ''' <summary>
        ''' Does nothing when IxlezaEshopURL is empty. Otherwise it appends /addip.aspx, so a URL
        ''' ending in /shop is called as /shop/addip.aspx, closes the response without reading it,
        ''' and discards any exception, so a failed request never reaches the caller.
        ''' </summary>
        Public Shared Sub AddDynamicAdress()

            'V3_NEW
            Try

                'Póuze prición jak pouije eshop pøes proxy
                If SettingForTecDoc.IxlezaEshopURL.Length > 0 Then
                    Dim urladd As String = SettingForTecDoc.IxlezaEshopURL
                    urladd &= "/addip.aspx"

                    Dim req As System.Net.HttpWebRequest = System.Net.WebRequest.Create(urladd)
                    Dim response As System.Net.HttpWebResponse = req.GetResponse()
                    response.Close()

                End If

            Catch ex As Exception

            End Try


        End Sub

        ''' <summary>
        ''' The value GetBrand returns, copied from the dialog's TecDocBrand property.
        ''' </summary>
        Public Structure TecDocBrand
            Dim ID As Integer
            Dim Name As String
        End Structure

    End Class

End Namespace
