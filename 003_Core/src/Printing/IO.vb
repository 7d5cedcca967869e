' Moves Crystal Reports templates between the Report column of PRINT_Report and disk, and records
' print runs in PRINT_PrintLog. IO reads the stored bytes into a temporary .rpt file so it can
' load a ReportDocument. It can also write those bytes to a file the user picks, store a file back
' into the column, test whether the column holds any bytes, or set it to NULL. Logging gets a row
' ID from NETCore.Database.NewID and fills that row, then returns the ID, which SavePrintLogEnd
' and SavePrintLogFile later use to update the same row. Every method runs on the shared
' Core.NETCore.Database.Connection and catches its own exceptions instead of passing them to the
' caller.
Imports Core.Tisk

Namespace Printing

    Public Class IO

        ''' <summary>
        ''' Returns Nothing when no row has this ID. It also returns Nothing when Report is NULL, as
        ''' after DeleteReport, because such a row is skipped.
        ''' </summary>
        Public Shared Function GetReport(ByVal ID_Report As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
            Try

                ' The nolock hint lets the read go ahead without waiting for locks held by writers
                ' such as SaveReport or DeleteReport.
                Dim cmdSestava As New SqlClient.SqlCommand("SELECT Report  from PRINT_Report with (nolock) where ID=" & ID_Report, Core.NETCore.Database.Connection)

                Dim readerSestava As SqlClient.SqlDataReader = cmdSestava.ExecuteReader

                If readerSestava.Read AndAlso Not readerSestava.IsDBNull(0) Then
                    Dim SestBuffer As Byte()
                    Dim outfile As System.IO.FileStream
                    ' The template goes to a temporary file whose name is built from a new GUID,
                    ' because ReportDocument.Load takes a path rather than a byte array.
                    Dim ReportFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & MdCore.df.STRING_UnicodeFormat(System.Guid.NewGuid.ToString, False) & ".rpt"
                    SestBuffer = readerSestava.Item("Report")
                    outfile = New System.IO.FileStream(ReportFile, System.IO.FileMode.Create)
                    outfile.Write(SestBuffer, 0, SestBuffer.Length)
                    outfile.Close()
                    Dim NewReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    If NewReport.IsLoaded = False Then
                        ' OpenReportByTempCopy makes Crystal work from its own copy of the file,
                        ' which is what allows the file to be deleted below while the document
                        ' stays usable.
                        NewReport.Load(ReportFile, CrystalDecisions.Shared.OpenReportMethod.OpenReportByTempCopy)
                    Else
                        MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Err.Description, MsgBoxStyle.Exclamation)
                    End If
                    GetReport = NewReport
                    ' The 100 ms pause comes before the temporary file is deleted. The return
                    ' value is already set at this point, so if Kill fails the Catch shows a
                    ' message but the loaded document is still returned.
                    System.Threading.Thread.Sleep(100)
                    Kill(ReportFile)

                End If

                ' This runs both for a found row and for a missing one, so the reader and the
                ' command are closed in either case.
                Core.NETCore.Database.Close(readerSestava, cmdSestava)


            Catch
                ' Here the error always goes to a message box, whatever the user's interface type,
                ' and the function returns whatever GetReport held when the exception was thrown.
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & Err.Description.ToString, MsgBoxStyle.Exclamation)


            End Try
        End Function


        Public Shared Sub ExportReport(ByVal ID_Report As Integer)
            Try
                Dim strFile As String = ""

                ' The target path is asked for first, so cancelling the dialog leaves through Exit
                ' Sub before any database access.
                Dim SaveDialog As New SaveFileDialog
                With SaveDialog
                    .Title = Translator.LocalizedStringByKey("<LS:1005#>")
                    If .ShowDialog = DialogResult.OK Then
                        strFile = .FileName
                    Else
                        Exit Sub
                    End If
                End With

                Dim cmdSestava As New SqlClient.SqlCommand("SELECT Report from PRINT_Report with (nolock) where ID=" & ID_Report, Core.NETCore.Database.Connection)

                Dim readerSestava As SqlClient.SqlDataReader = cmdSestava.ExecuteReader

                If readerSestava.Read AndAlso Not readerSestava.IsDBNull(0) Then
                    Dim SestBuffer As Byte()
                    SestBuffer = readerSestava.Item("Report")
                    ' ".rpt" is appended unless the chosen name already ends with it. A NULL
                    ' Report writes no file.
                    Dim outfile As New System.IO.FileStream(If(strFile.EndsWith(".rpt", System.StringComparison.OrdinalIgnoreCase), strFile, strFile & ".rpt"), System.IO.FileMode.Create)
                    outfile.Write(SestBuffer, 0, SestBuffer.Length)
                    outfile.Close()
                End If

                NETCore.Database.Close(readerSestava, cmdSestava)


            Catch ex As Exception
                ' With the Events interface the error goes to the private event list instead of a
                ' message box; the handlers below do the same.
                If currentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Reads the whole file at ReportFile into memory and stores it in the Report column of row
        ''' cID, setting Datum to the server time. It returns True once the UPDATE runs without an
        ''' exception; an ID with no row still gives True, because the affected-row count is not
        ''' checked.
        ''' </summary>
        Public Shared Function SaveReport(ByVal ReportFile As String, ByVal cID As Long) As Boolean
            Try
                ' A missing file throws here, so control goes to the Catch and the function
                ' returns its default value, False.
                Dim fs As System.IO.FileStream = New System.IO.FileStream(ReportFile, System.IO.FileMode.Open)

                'Open file reader
                Dim r As System.IO.BinaryReader = New System.IO.BinaryReader(fs)

                'Read the report file into the byte array
                Dim bytBLOBData As Byte() = r.ReadBytes(fs.Length)
                r.Close()
                fs.Close()

                Dim command As New SqlClient.SqlCommand("Update PRINT_Report SET Report=@data,Datum=getdate() WHERE ID=" & cID, Core.NETCore.Database.Connection)

                ' The bytes are sent as a parameter rather than placed in the SQL text, so the
                ' binary value reaches the column unchanged.
                command.Parameters.AddWithValue("@data", bytBLOBData)

                command.ExecuteNonQuery()

                NETCore.Database.Close(command)
                SaveReport = True
            Catch ex As Exception
                FileClose(1)
                If currentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Function
        ''' <summary>
        ''' Returns True when the row's Report holds at least one byte, and False for an empty
        ''' array. A missing row gives Nothing, so the Length access throws, and a NULL value fails
        ''' the cast to Byte(). In both cases the Catch turns the error into False without showing
        ''' any message.
        ''' </summary>
        Public Shared Function ReportExist(ByVal ID As Integer) As Boolean
            Try
                Dim Exist As Boolean
                Dim cmd As New SqlClient.SqlCommand("SELECT Report from PRINT_Report with (nolock) where ID=" & ID, Core.NETCore.Database.Connection)

                Dim SestBuffer As Byte() = cmd.ExecuteScalar
                If SestBuffer.Length = 0 Then
                    Exist = False
                Else
                    Exist = True
                End If
                NETCore.Database.Close(cmd)

                Return Exist
            Catch ex As Exception
                ReportExist = False
            End Try
        End Function

        ''' <summary>
        ''' Sets Report to NULL but keeps the row, so afterwards GetReport returns Nothing,
        ''' ExportReport writes no file and ReportExist returns False for this ID.
        ''' </summary>
        Public Shared Sub DeleteReport(ByVal ID As Integer)
            Try
                Dim cmd As New SqlClient.SqlCommand("UPDATE PRINT_Report SET Report=NULL where ID=" & ID, Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()

                NETCore.Database.Close(cmd)

            Catch ex As Exception
                If currentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub


    End Class

    Public Class Logging

        ''' <summary>
        ''' Returns the ID of the log row for a new print run, or -1 if anything throws. The row is
        ''' filled by an UPDATE, so if no row with NewID exists, nothing changes and NewID is still
        ''' returned.
        ''' </summary>
        Public Shared Function SavePrintLog(ByVal DocID As Integer, ByVal Printer As String, ByVal Qry As String, ByVal DocName As String) As Integer
            Dim SaveID As Integer = -1
            Try

                Dim NewID As Integer = NETCore.Database.NewID("PRINT_PrintLog")
                ' Each text value passes through CorrectSQLString with its own length before it is
                ' quoted: 80 for Printer and Stanice, 150 for Qry and 60 for Name. The user ID and
                ' the computer name come from CurrentConnection.mdCurrent.
                Dim cmd As New SqlClient.SqlCommand("UPDATE PRINT_PrintLog SET  " & _
                                        "ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", " & _
                                        " ID_Report=" & DocID & ", " & _
                                        " Printer='" & Core.NETCore.Database.CorrectSQLString(Printer, 80) & "', " & _
                                        " Datum_Start=GetDate(), " & _
                                        " Stanice='" & Core.NETCore.Database.CorrectSQLString(CurrentConnection.mdCurrent.Computer.ComputerNameSystem, 80) & "', " & _
                                        " Qry='" & Core.NETCore.Database.CorrectSQLString(Qry, 150) & "', " & _
                                        " Name='" & Core.NETCore.Database.CorrectSQLString(DocName, 60) & "' " & _
                                        " WHERE ID=" & NewID, Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                SaveID = NewID
                NETCore.Database.Close(cmd)

            Catch ex As Exception
                If currentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                SaveID = -1
            End Try
            Return SaveID
        End Function

        ''' <summary>
        ''' Sets Datum_End on the row whose ID SavePrintLog returned. Errors are dropped without
        ''' notice, and the -1 failure value updates no row unless a row has that ID.
        ''' </summary>
        Public Shared Sub SavePrintLogEnd(ByVal PrintSessionID As Integer)
            Try
                Dim cmd As New SqlClient.SqlCommand("UPDATE PRINT_PrintLog SET Datum_End=GetDate() where ID=" & PrintSessionID, Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)

            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Stores File in PDFFile of the same log row after CorrectSQLString with length 80; any
        ''' failure is ignored without notice.
        ''' </summary>
        Public Shared Sub SavePrintLogFile(ByVal SessionID As Integer, ByVal File As String)
            Try
                Dim cmd As New SqlClient.SqlCommand("UPDATE PRINT_PrintLog SET PDFFile='" & Core.NETCore.Database.CorrectSQLString(File, 80) & "' where ID=" & SessionID, Core.NETCore.Database.Connection)
                cmd.ExecuteNonQuery()
                NETCore.Database.Close(cmd)

            Catch ex As Exception

            End Try
        End Sub


    End Class

End Namespace
