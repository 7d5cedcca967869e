' Tests of 005's project web service client (pws.ProjectWSClient) against the stand-in stubs/ProjectWS.
' The run script starts the stand-in on loopback; its URL comes from IXLEZA_PWS (default http://127.0.0.1:8731),
' its outbox folder from IXLEZA_PWS_OUTBOX (the --outbox it was started with).
Imports System.IO
Imports System.ServiceModel
Imports System.Text.RegularExpressions
Imports IxleZa.Project
Imports Xunit

Namespace Tests

    ''' <summary>
    ''' Each fact builds its own client and aborts it in Finally, so no test leans on another's
    ''' channel; per-run task IDs keep each test's stored files apart.
    ''' </summary>
    Public Class ProjectWSTests
        ' The block size ctlFilesView.FileUploader uses for upload and download.
        Private Const BlockSize As Integer = 32768

        Private Shared Function ServiceUrl() As String
            Dim url = Environment.GetEnvironmentVariable("IXLEZA_PWS")
            If String.IsNullOrEmpty(url) Then url = "http://127.0.0.1:8731"
            Return url.TrimEnd("/"c) & "/projectws.svc"
        End Function

        Private Shared Function NewClient() As pws.ProjectWSClient
            Dim b As New BasicHttpBinding()
            b.MaxReceivedMessageSize = Integer.MaxValue
            b.MaxBufferSize = Integer.MaxValue
            ' The default MaxArrayLength of 16384 is below one 32768-byte block, so this and the
            ' other quotas are raised to Integer.MaxValue.
            b.ReaderQuotas.MaxArrayLength = Integer.MaxValue
            b.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
            Return New pws.ProjectWSClient(b, New EndpointAddress(ServiceUrl()))
        End Function

        ' A task ID of its own per test run, so earlier runs' files don't show in the lists.
        Private Shared Function NewTaskID() As Integer
            ' Random.Next excludes its upper bound, so IDs lie from 1000001 to 1000999999, well
            ' inside Integer range.
            Return 1000000 + New Random().Next(1, 1000000000)
        End Function

        ''' <summary>
        ''' UploadFileBegin announces the total size, each UploadFile call sends one slice of at
        ''' most BlockSize bytes, and UploadFileCommit closes the upload; every step must return
        ''' Status 0. With empty data the loop never runs, so only Begin and Commit are called.
        ''' </summary>
        Private Shared Sub Upload(ws As pws.ProjectWSClient, idProject As Integer, idItem As Integer, name As String, ext As String, data As Byte())
            Dim r = ws.UploadFileBegin(idProject, idItem, 1, name, ext, data.Length)
            Assert.Equal(0, r.Status)
            Dim sent = 0
            While sent < data.Length
                Dim n = Math.Min(BlockSize, data.Length - sent)
                ' A VB array bound is the last index, so n - 1 gives a buffer of exactly n bytes,
                ' sized to this slice.
                Dim buf(n - 1) As Byte
                Array.Copy(data, sent, buf, 0, n)
                r = ws.UploadFile(idProject, idItem, 1, name, ext, data.Length, buf)
                Assert.Equal(0, r.Status)
                sent += n
            End While
            r = ws.UploadFileCommit(idProject, idItem, 1, name, ext, data.Length)
            Assert.Equal(0, r.Status)
        End Sub

        <Fact>
        Public Sub UploadThenDownloadInBlocksGivesSameBytes()
            ' 3 * 32768 + 1234 = 99538 bytes, seeded so that the content is the same on every run.
            Dim data(3 * BlockSize + 1234 - 1) As Byte
            Call New Random(12).NextBytes(data)
            Dim idItem = NewTaskID()
            Dim ws = NewClient()
            Try
                Upload(ws, 7, idItem, "příloha", "bin", data)

                Dim list = ws.GetFileList(7, idItem)
                Assert.Equal(0, list.Response.Status)
                Dim f = Assert.Single(list.Items)
                Assert.Equal("příloha", f.FileName)
                Assert.Equal("bin", f.FileExt)
                Assert.Equal(CLng(data.Length), f.FileSize)
                Assert.Equal(1, ws.GetFilesCount(7, idItem))

                Dim info = ws.GetFileInfo(f.ID)
                Dim got As New MemoryStream()
                Dim calls = 0
                ' The bytes received so far are the offset of the next request. Each block must
                ' hold 1 to BlockSize bytes, so a zero-length reply fails the assert instead of
                ' looping forever.
                While got.Length < info.FileSize
                    Dim blk = ws.DownloadFileBlock(info, got.Length, BlockSize)
                    Assert.Equal(0, blk.Response.Status)
                    Assert.InRange(blk.Data.Length, 1, BlockSize)
                    got.Write(blk.Data, 0, blk.Data.Length)
                    calls += 1
                End While
                ' Three full blocks plus the 1234-byte tail take four calls.
                Assert.Equal(4, calls)
                Assert.Equal(data, got.ToArray())

                Assert.Equal(0, ws.DeleteFile(f.ID).Status)
                Assert.Equal(0, ws.GetFilesCount(7, idItem))
            Finally
                ' Abort tears the channel down at once and, unlike Close, does not throw on a
                ' faulted channel.
                ws.Abort()
            End Try
        End Sub

        <Fact>
        Public Sub SendMailWritesMessageToOutbox()
            Dim outbox = Environment.GetEnvironmentVariable("IXLEZA_PWS_OUTBOX")
            Assert.False(String.IsNullOrEmpty(outbox), "IXLEZA_PWS_OUTBOX must name the stand-in's outbox folder")
            ' A fresh GUID in the subject lets the test pick out its own message among the .eml
            ' files that other runs left in the outbox.
            Dim subject = "Úkol " & Guid.NewGuid().ToString("N")
            Dim ws = NewClient()
            Try
                Assert.True(ws.SendMail("jan.novak@example.com;eva@example.com", subject, "Změna úkolu", False))
            Finally
                ws.Abort()
            End Try
            Dim eml = Directory.GetFiles(outbox, "*.eml").Select(Function(p) File.ReadAllText(p)).
                Where(Function(t) HeaderValue(t, "Subject") = subject).ToList()
            Dim msg = Assert.Single(eml)
            ' The semicolon-separated recipient list must come out joined with ", ".
            Assert.Equal("jan.novak@example.com, eva@example.com", HeaderValue(msg, "To"))
        End Sub

        ''' <summary>One header of a MIME message, unfolded, its UTF-8 encoded words (=?utf-8?B?...?=) decoded.</summary>
        Private Shared Function HeaderValue(message As String, name As String) As String
            ' The header block ends at the first blank line; the split limit of 2 keeps the body
            ' out of the search. A message without a blank line is searched whole.
            Dim head = message.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)(0)
            ' Multiline lets ^ match at every line start, and the group takes the first line plus
            ' every folded continuation line that begins with a space or tab. A missing header
            ' gives Nothing, which never equals a subject.
            Dim m = Regex.Match(head, "^" & name & ":[ \t]*([^\r\n]*(?:\r\n[ \t][^\r\n]*)*)", RegexOptions.Multiline)
            If Not m.Success Then Return Nothing
            ' Whitespace between two encoded words is not part of the text (RFC 2047).
            Dim raw = Regex.Replace(m.Groups(1).Value, "\?=\s+=\?", "?==?")
            ' Encoded words are joined before unfolding, while \s can still match the CRLF between
            ' them; then the remaining folds become single spaces.
            raw = Regex.Replace(raw, "\r\n[ \t]+", " ")
            ' IgnoreCase also accepts "UTF-8" and a lowercase "b". Each word is decoded on its
            ' own, and TrimEnd drops trailing whitespace.
            Return Regex.Replace(raw, "=\?utf-8\?B\?([^?]*)\?=",
                Function(w) Text.Encoding.UTF8.GetString(Convert.FromBase64String(w.Groups(1).Value)),
                RegexOptions.IgnoreCase).TrimEnd()
        End Function

        <Fact>
        Public Sub ReuploadUnderSameNameReplacesStoredFile()
            ' ctlFilesView re-uploads an opened attachment after it was changed, under the record's name and IDs.
            Dim idItem = NewTaskID()
            ' first is one block plus 10 bytes, so it takes two UploadFile calls; second fits in
            ' one.
            Dim first(BlockSize + 10 - 1) As Byte
            Dim second(50 - 1) As Byte
            Call New Random(3).NextBytes(first)
            Call New Random(4).NextBytes(second)
            Dim ws = NewClient()
            Try
                Upload(ws, -1, idItem, "zápis", "docx", first)
                Dim id = Assert.Single(ws.GetFileList(-1, idItem).Items).ID
                Upload(ws, -1, idItem, "zápis", "docx", second)
                Dim f = Assert.Single(ws.GetFileList(-1, idItem).Items)
                ' The same ID, a size of 50 and the second upload's bytes show that the record was
                ' replaced, not added.
                Assert.Equal(id, f.ID)
                Assert.Equal(50L, f.FileSize)
                Assert.Equal(second, ws.DownloadFileBlock(f, 0, BlockSize).Data)
                ws.DeleteFile(id)
            Finally
                ws.Abort()
            End Try
        End Sub

        <Fact>
        Public Sub CommitOfIncompleteUploadIsRefusedAndNothingIsListed()
            Dim idItem = NewTaskID()
            Dim ws = NewClient()
            Try
                ' 100 bytes are announced but New Byte(39) holds only 40, so the commit must
                ' refuse with "40 z 100" and list nothing.
                Assert.Equal(0, ws.UploadFileBegin(7, idItem, 1, "neúplný", "txt", 100).Status)
                Assert.Equal(0, ws.UploadFile(7, idItem, 1, "neúplný", "txt", 100, New Byte(39) {}).Status)
                Dim r = ws.UploadFileCommit(7, idItem, 1, "neúplný", "txt", 100)
                Assert.NotEqual(0, r.Status)
                Assert.Contains("40 z 100", r.ErrText)
                Assert.Equal(0, ws.GetFilesCount(7, idItem))
            Finally
                ws.Abort()
            End Try
        End Sub

        <Fact>
        Public Sub DownloadOfUnknownFileFaultsAndClientStaysUsable()
            Dim ws = NewClient()
            Try
                ' A File built locally with an ID that has no stored record; the block request
                ' must come back as a SOAP fault.
                Dim missing As New pws.File With {.ID = -12345, .FileSize = 10}
                Assert.Throws(Of FaultException)(Sub() ws.DownloadFileBlock(missing, 0, BlockSize))
                ' The same client is used after the fault, so these calls check that it still
                ' answers.
                Assert.Equal(0, ws.GetFilesCount(-1, NewTaskID()))
                ' ctlFilesView walks Items without a Nothing check: an empty place must give an empty array.
                Assert.Empty(ws.GetFileList(-1, NewTaskID()).Items)
                ' A bad recipient must be reported as False, not raised as a fault.
                Assert.False(ws.SendMail("not an address", "x", "y", False))
            Finally
                ws.Abort()
            End Try
        End Sub

        <Fact>
        Public Sub ClosedPortGivesEndpointNotFound()
            Dim b As New BasicHttpBinding()
            ' A default binding to loopback port 9: the test expects nothing to listen there, so
            ' the first call fails with EndpointNotFoundException.
            Dim ws As New pws.ProjectWSClient(b, New EndpointAddress("http://127.0.0.1:9/projectws.svc"))
            Try
                Assert.Throws(Of EndpointNotFoundException)(Sub() ws.GetFilesCount(1, 1))
            Finally
                ws.Abort()
            End Try
        End Sub
    End Class

End Namespace
