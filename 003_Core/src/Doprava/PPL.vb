' Posts the XML content of a local file to a web service endpoint through Chilkat's Http class and
' turns the reply into a code and a text. The reply must have a root element named response that
' carries an errorcode attribute and a message child. Any failure along the way, such as a missing
' node, a load error or a network error, yields code 5 with a fixed text.
Imports Chilkat

Namespace Doprava
Namespace Dopravy
Public Class PPL


    'Vysledek WebService pozadavku
    Public Structure PPL_WebService_Response
        Dim ResponseCode As Integer                                                     'ChybovyKod - 0 = Vse OK
        Dim ResponseString As String                                                    'Text Chyby nebo vysledku
    End Structure


    Public Shared Function SendDataToPPL(ByVal File As String, ByVal WebServiceEndPoint As String) As PPL_WebService_Response

        Dim http As New Chilkat.Http()                                                  'Pro Vyrizeni WebServices
        Dim success As Boolean
        Dim restUrl As String = WebServiceEndPoint
        Dim RequestFile As New System.Xml.XmlDocument
        Dim ResponseFile As New Xml.XmlDocument
        Dim ws_response As New PPL_WebService_Response


        'Odeslani pozadavku
        Try

            'Odemknuti Komponenty
            success = http.UnlockComponent("YOUR_CHILKAT_HTTP_UNLOCK_CODE")
            RequestFile.Load(File)
            Dim resp As HttpResponse = http.PostXml(restUrl, RequestFile.InnerXml.ToString, "utf-8")
            ResponseFile.LoadXml(resp.BodyStr)

            ' Val reads only the leading number of the attribute, so "12abc" gives 12 and
            ' non-numeric text gives 0, which the caller reads as success.
            ws_response.ResponseCode = CInt(Val(ResponseFile.SelectNodes("response").Item(0).Attributes.ItemOf("errorcode").Value & ""))
            ws_response.ResponseString = Trim(ResponseFile.SelectSingleNode("response/message").InnerText & "")

        Catch ex As Exception
            ws_response.ResponseCode = 5
            ws_response.ResponseString = "Chyba v procedure SendDataToPPL"
        Finally


            RequestFile = Nothing
            ResponseFile = Nothing
            http = Nothing

        End Try

        Return ws_response


    End Function

End Class
End Namespace
End Namespace
