' Shared properties read and write print settings straight from the database, with no caching
' between calls. Each call builds its own SqlCommand on NETCore.Database.Connection and passes it
' to NETCore.Database.Close afterwards. Global options live in Z_SYSTEM_GLOBAL_SETTING, one row
' per SET_ID, and every global setter calls Service.VerifySetID with the ID and a string before
' its UPDATE, since the UPDATE by itself never inserts a row. Per-report data comes from
' PRINT_Report keyed by ID, and per-group e-mail text comes from PRINT_Report_Skupiny.
' DocumentSetting is the only member with a Try/Catch; in every other member, database exceptions
' go straight to the caller.
Imports System.Data.SqlClient
Namespace Setting
Public Class SettingForPrint

    ''' <summary>
    ''' Builds a print-document description from the PRINT_Report row with the given ID, then lets
    ''' Core.Printing.Print.LoadPrintingCombination override the printer. A missing row is not an
    ''' error: Read returns False, the fields stay as New produced them, and the override step still
    ''' runs.
    ''' </summary>
    Public Shared ReadOnly Property DocumentSetting(ByVal ID As Integer) As Structures.PrintDocumentSetting
        Get
            Dim dr As SqlDataReader = Nothing
            Dim vrDocSetings As New Structures.PrintDocumentSetting
            Dim vCMD As New SqlCommand
            Try

                vCMD.CommandText = "SELECT * from PRINT_Report with (nolock) where ID=" & ID
                vCMD.Connection = NETCore.Database.Connection
                dr = vCMD.ExecuteReader()
                ' Only the first matching row is read. Each column is joined with "" first, so a
                ' DBNull becomes an empty string instead of raising, and only then is Trim or Val
                ' applied.
                If dr.Read Then
                    vrDocSetings.Printer = Trim(dr("Default_Printer") & "")
                    ' Val reads the leading number and CInt rounds to the nearest integer, with
                    ' halves going to even. So "2" gives 2, "2.5" gives 2, "2.7" gives 3, and NULL
                    ' or non-numeric text gives 0.
                    vrDocSetings.Copies = CInt(Val(dr("Default_Copies") & ""))
                    vrDocSetings.Quality = Trim(dr("Default_Quality") & "")
                    vrDocSetings.PaperSource = Trim(dr("Default_PaperSource") & "")
                    vrDocSetings.ID_Skupina = CInt(Val(dr("ID_Skupina") & ""))
                    vrDocSetings.ReportPath = Trim(dr("Report_Path") & "")
                    vrDocSetings.ReportQry = Trim(dr("Report_Qry") & "")
                    vrDocSetings.DocName = Trim(dr("Nazev") & "")
                    vrDocSetings.Orientation = Trim(dr("Default_Orientation") & "")
                    vrDocSetings.OtherPagePrinter = Trim(dr("OtherPagePrinter") & "")
                    vrDocSetings.LastPagePrinter = Trim(dr("LastPagePrinter") & "")
                    ' Only a value that parses to exactly 1 sets the flag. NULL, 0, 2 or "1.5" all
                    ' give False, and UsePSdefaultPrinter below follows the same rule.
                    If Val(dr("MultiPrinterDoc") & "") = 1 Then
                        vrDocSetings.MultiPrinterDocument = True
                    Else
                        vrDocSetings.MultiPrinterDocument = False
                    End If

                    If Val(dr("UsePSdefaultPrinter") & "") = 1 Then
                        vrDocSetings.UsePSDefaultPrinter = True
                    Else
                        vrDocSetings.UsePSDefaultPrinter = False
                    End If
                End If
                ' This runs after the row has been mapped, and also when no row was found. A
                ' non-empty result replaces Default_Printer, while an empty string leaves the
                ' printer read from PRINT_Report in place.
                Dim v As String = Core.Printing.Print.LoadPrintingCombination(ID)
                If v.Length > 0 Then
                    vrDocSetings.Printer = v
                End If
            Catch ex As Exception
                ' On failure only these five fields are reset, with ID_Skupina set to -1. Values
                ' assigned before the exception, such as Printer, Copies or Quality, stay in the
                ' returned structure.
                vrDocSetings.ID_Skupina = -1
                vrDocSetings.ReportPath = ""
                vrDocSetings.ReportQry = ""
                vrDocSetings.DocName = ""
                vrDocSetings.Orientation = ""
                ' The Events interface reports the error through the private event channel.
                ' Every other interface shows a message box.
                If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    ' The message text joins the current method's signature, obtained by
                    ' reflection, with ex.ToString, which includes the exception type and stack
                    ' trace.
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally

                ' This runs on success and on failure alike. If the exception came before
                ' ExecuteReader returned, dr is still Nothing when it is handed to Close here.
                NETCore.Database.Close(dr, vCMD)
            End Try
            ' Once the Catch has handled an error, a structure is returned anyway, so exceptions
            ' raised inside the Try never reach the caller.
            Return vrDocSetings
        End Get
    End Property

    ''' <summary>
    ''' Global free-text value for SET_ID 901, which unlike the flags below is not parsed as a
    ''' number.
    ''' </summary>
    Public Shared Property AdresarArchivuDokumentu() As String
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=901", NETCore.Database.Connection)
            Dim vDirName As String
            ' The stored text is trimmed, and an empty result falls back to "C:\". That empty
            ' result can come from a blank value, NULL, or no row at all. For example, "
            ' D:\Archiv " reads as "D:\Archiv".
            vDirName = Trim(vCMD.ExecuteScalar & "")
            If vDirName = "" Then
                vDirName = "C:\"
            End If
            NETCore.Database.Close(vCMD)

            Return vDirName
        End Get
        Set(ByVal value As String)
            Service.VerifySetID(901, "C:\")
            ' A parameter carries the text, so it is stored as given, untrimmed and without manual
            ' quoting. Nothing is stored as "", which the getter then reports as "C:\".
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@value where SET_ID=901", NETCore.Database.Connection)
            vCMD.Parameters.AddWithValue("@value", If(value, ""))
            vCMD.ExecuteNonQuery()

            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 902, using the same pattern as the other Boolean settings in this class. It
    ''' reads as True only when SET_VALUE parses to 1, and it is written as the text '1' or '0'.
    ''' </summary>
    Public Shared Property UkladatKopieTisku() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=902", NETCore.Database.Connection)
            ' With no row, ExecuteScalar returns Nothing and Val("") is 0, so the result is False.
            ' " 1" counts as True because Val skips leading spaces.
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                UkladatKopieTisku = True
            Else
                UkladatKopieTisku = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(902, "0")
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=902", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD2 As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=902", NETCore.Database.Connection)
                vCMD2.ExecuteNonQuery()
                NETCore.Database.Close(vCMD2)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 903, read and written like the 902 flag above.
    ''' </summary>
    Public Shared Property AllowSendDocumentsViaEmail() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=903", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                AllowSendDocumentsViaEmail = True
            Else
                AllowSendDocumentsViaEmail = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(903, "0")
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=903", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD2 As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=903", NETCore.Database.Connection)
                vCMD2.ExecuteNonQuery()
                NETCore.Database.Close(vCMD2)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 910. Its setter writes the same '1'/'0' text as the two-branch setters, but
    ''' picks it with IIf inside a single UPDATE.
    ''' </summary>
    Public Shared Property DisableAccountPrint_Paragon() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=910", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                DisableAccountPrint_Paragon = True
            Else
                DisableAccountPrint_Paragon = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(910, "0")
            ' IIf evaluates both of its arguments, which is harmless here because both are
            ' constant strings.
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=910", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 911, with the same read rule and single-statement setter as the 910 flag.
    ''' </summary>
    Public Shared Property DisableAccountPrint_Faktura() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=911", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                DisableAccountPrint_Faktura = True
            Else
                DisableAccountPrint_Faktura = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(911, "0")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=911", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)
        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 912, handled exactly like 910 and 911.
    ''' </summary>
    Public Shared Property DisableAccountPrint_Dobropis() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=912", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                DisableAccountPrint_Dobropis = True
            Else
                DisableAccountPrint_Dobropis = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(912, "0")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=912", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 913, handled exactly like 910 to 912.
    ''' </summary>
    Public Shared Property DisableAccountPrint_Proforma() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=913", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                DisableAccountPrint_Proforma = True
            Else
                DisableAccountPrint_Proforma = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(913, "0")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=913", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 914, read with the usual rule that only a value parsing to 1 is True.
    ''' </summary>
    Public Shared Property GenerateBarCodeOnStockLabel() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=914", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                GenerateBarCodeOnStockLabel = True
            Else
                GenerateBarCodeOnStockLabel = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            ' Unlike most global flags in this class, VerifySetID receives "1" here. Within this
            ' class, only IDs 914 and 916 are given "1".
            Service.VerifySetID(914, "1")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=914", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 920, which is out of numeric order with 916 below but otherwise works the
    ''' same way.
    ''' </summary>
    Public Shared Property ShowReportSelectDialogForStockLabelPrint() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=920", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                ShowReportSelectDialogForStockLabelPrint = True
            Else
                ShowReportSelectDialogForStockLabelPrint = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            ' VerifySetID gets "0" here, like most of the flags, and the IIf setter then
            ' overwrites the value.
            Service.VerifySetID(920, "0")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=920", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Flag for SET_ID 916. Like 914, it passes "1" to VerifySetID before the UPDATE.
    ''' </summary>
    Public Shared Property FiskalFillCustomerHeader() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=916", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                FiskalFillCustomerHeader = True
            Else
                FiskalFillCustomerHeader = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(916, "1")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value = True, "1", "0") & "' where SET_ID=916", NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)
        End Set
    End Property
    ''' <summary>
    ''' Global text for SET_ID 904. The getter trims the value, and NULL or a missing row reads as
    ''' "".
    ''' </summary>
    Public Shared Property EmailFrom() As String
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=904", NETCore.Database.Connection)
            Dim ret As String = Trim(vCMD.ExecuteScalar & "")
            NETCore.Database.Close(vCMD)
            Return ret
        End Get
        Set(ByVal value As String)
            ' VerifySetID gets a single space for this ID. Because the getter trims, a row holding
            ' only " " reads back as "".
            Service.VerifySetID(904, " ")
            Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@value where SET_ID=904", NETCore.Database.Connection)
            ' Parameterised like the archive path. Nothing is written as "", and the value is
            ' stored untrimmed.
            vCMD.Parameters.AddWithValue("@value", If(value, ""))
            vCMD.ExecuteNonQuery()

            NETCore.Database.Close(vCMD)

        End Set
    End Property
    ''' <summary>
    ''' Per-group text stored in the Email_Subject column of PRINT_Report_Skupiny, not in the global
    ''' table. No VerifySetID runs, so for a group ID with no row the setter updates nothing and the
    ''' getter returns "".
    ''' </summary>
    Public Shared Property Subject(ByVal IDPrintReportGroup As Integer) As String
        Get

            Dim vCMD As New SqlClient.SqlCommand("SELECT Email_Subject from PRINT_Report_Skupiny with (nolock) WHERE ID=" & IDPrintReportGroup, NETCore.Database.Connection)
            Dim ret As String = Trim(vCMD.ExecuteScalar & "")
            NETCore.Database.Close(vCMD)
            Return ret

        End Get
        Set(ByVal value As String)
            ' The value goes through NETCore.Database.CorrectSQLString and is then placed between
            ' single quotes in the statement text. EmailFrom, by contrast, uses a parameter.
            Dim vCMD As New SqlClient.SqlCommand("UPDATE PRINT_Report_Skupiny SET Email_Subject='" & NETCore.Database.CorrectSQLString(value) & "'" & " where ID=" & IDPrintReportGroup, NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()
            NETCore.Database.Close(vCMD)

        End Set

    End Property
    ''' <summary>
    ''' Same storage pattern as Subject, but on the Email_Body column of the same group row. Because
    ''' the getter trims, leading and trailing spaces of a stored body are dropped on read.
    ''' </summary>
    Public Shared Property EmailBody(ByVal IDPrintReportGroup As Integer) As String
        Get

            Dim vCMD As New SqlClient.SqlCommand("SELECT Email_Body from PRINT_Report_Skupiny with (nolock) WHERE ID=" & IDPrintReportGroup, NETCore.Database.Connection)
            Dim ret As String = Trim(vCMD.ExecuteScalar & "")
            NETCore.Database.Close(vCMD)
            Return ret

        End Get
        Set(ByVal value As String)
            Dim vCMD As New SqlClient.SqlCommand("UPDATE PRINT_Report_Skupiny SET Email_Body='" & NETCore.Database.CorrectSQLString(value) & "' WHERE ID=" & IDPrintReportGroup, NETCore.Database.Connection)
            vCMD.ExecuteNonQuery()

            NETCore.Database.Close(vCMD)

        End Set

    End Property

    ''' <summary>
    ''' Global flag for SET_ID 30, with the same 1/0 reading and writing as the other flags. The
    ''' overload below with the same name takes a report ID instead.
    ''' </summary>
    Public Shared Property PouzivatTiskovyServer() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                PouzivatTiskovyServer = True
            Else
                PouzivatTiskovyServer = False
            End If
            NETCore.Database.Close(vCMD)

        End Get
        Set(ByVal value As Boolean)
            ' The UPDATE that follows never inserts, so this call comes first.
            Service.VerifySetID(30, "0")
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=30", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=30", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            End If

        End Set
    End Property
    ''' <summary>
    ''' Overload keyed by report: it reads and writes the numeric UsePrintServer column of
    ''' PRINT_Report, written as 1 or 0 without quotes. Neither this getter nor the parameterless
    ''' one consults the other's value.
    ''' </summary>
    Public Shared Property PouzivatTiskovyServer(ByVal DocID As Integer) As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT UsePrintServer from PRINT_Report with (nolock) where ID=" & DocID, NETCore.Database.Connection)
            ' NULL or a missing report row gives False, and the setter updates nothing for an
            ' unknown DocID.
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                PouzivatTiskovyServer = True
            Else
                PouzivatTiskovyServer = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE PRINT_Report SET UsePrintServer=1 where ID=" & DocID, NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD As New SqlClient.SqlCommand("UPDATE PRINT_Report SET UsePrintServer=0 where ID=" & DocID, NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Global flag for SET_ID 31, using the same read rule, VerifySetID call with "0", and '1'/'0'
    ''' UPDATE as the SET_ID 30 flag.
    ''' </summary>
    Public Shared Property PouzivatIxlezaVirtualPrinter() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=31", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                PouzivatIxlezaVirtualPrinter = True
            Else
                PouzivatIxlezaVirtualPrinter = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(31, "0")
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=31", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=31", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            End If
        End Set
    End Property

End Class
End Namespace
