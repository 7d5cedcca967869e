' Stand-in for Chilkat.Http and Chilkat.HttpResponse (outside code): PostXml on HttpWebRequest.
Imports System.IO
Imports System.Net
Imports System.Text

Namespace Chilkat

    Public Class HttpResponse
        Public Property StatusCode As Integer
        Public Property BodyStr As String = ""
    End Class

    Public Class Http
        Public Property LastErrorText As String = ""

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return True
        End Function

        ''' <summary>POSTs xmlBody as text/xml; returns the response (also for HTTP error codes), Nothing when no answer came.</summary>
        Public Function PostXml(ByVal url As String, ByVal xmlBody As String, ByVal charset As String) As HttpResponse
            Try
                Dim enc = Encoding.GetEncoding(If(String.IsNullOrEmpty(charset), "utf-8", charset))
                Dim req = CType(WebRequest.Create(url), HttpWebRequest)
                req.Method = "POST"
                req.ContentType = "text/xml; charset=" & enc.WebName
                Dim data = enc.GetBytes(If(xmlBody, ""))
                req.ContentLength = data.Length
                Using s = req.GetRequestStream()
                    s.Write(data, 0, data.Length)
                End Using
                Dim resp As HttpWebResponse
                Try
                    resp = CType(req.GetResponse(), HttpWebResponse)
                Catch wex As WebException When wex.Response IsNot Nothing
                    resp = CType(wex.Response, HttpWebResponse)
                End Try
                Using resp
                    Using r As New StreamReader(resp.GetResponseStream(), enc)
                        Return New HttpResponse With {.StatusCode = CInt(resp.StatusCode), .BodyStr = r.ReadToEnd()}
                    End Using
                End Using
            Catch ex As Exception
                LastErrorText = ex.Message
                Return Nothing
            End Try
        End Function
    End Class

End Namespace
