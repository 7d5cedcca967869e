' Reads a partner's e-mailing options and e-mail addresses from the database and writes a short
' address summary back to the partner row. GetPartnerEmailingSettings turns one
' SYSTEM_KONTAKTY_Emailing row into an EmailingSettings. That object holds two option sets of the
' same shape, one for VydaneDoklady and one for DodaciListy. GetPartnerEshopEmails and
' GetPartnerOthersEmails each return a Collection of trimmed, lowercased, de-duplicated addresses,
' each keyed by the address itself. UpdatePartnerEmailContacts calls both, joins each result with
' semicolons and stores the two strings in EshopEmails and OtherEmails. Each method catches its
' own exceptions and falls back to default settings, empty collections or, for the update, a
' reported error.
Imports System.Reflection

Namespace NETCore.Partneri
Public Class Email
#Region "EmailingSettings"
    ''' <summary>
    ''' Read-only pair of option sets, one per document kind; both are fixed by the constructor, and
    ''' GetPartnerEmailingSettings always passes two non-null instances.
    ''' </summary>
    Public Class EmailingSettings

        Private iVydaneDoklady As ClassDefiniton.VydaneDoklady
        Private iDodaciListy As ClassDefiniton.DodaciListy

        Public ReadOnly Property VydaneDoklady() As ClassDefiniton.VydaneDoklady
            Get
                Return Me.iVydaneDoklady
            End Get
        End Property

        Public ReadOnly Property DodaciListy() As ClassDefiniton.DodaciListy
            Get
                Return Me.iDodaciListy
            End Get
        End Property


        Public Sub New(ByVal _VydaneDoklady As ClassDefiniton.VydaneDoklady, ByVal _DodaciListy As ClassDefiniton.DodaciListy)
            iVydaneDoklady = _VydaneDoklady
            iDodaciListy = _DodaciListy
        End Sub

    End Class
#End Region

#Region "ClassDefiniton"
    ''' <summary>
    ''' Only groups the two option types and has no members of its own; VydaneDoklady and
    ''' DodaciListy carry the same five values.
    ''' </summary>
    Public Class ClassDefiniton

        ''' <summary>
        ''' Immutable options for one document kind: three send flags, the export format for items
        ''' and the recipient text.
        ''' </summary>
        Public Class VydaneDoklady
            ''' <summary>
            ''' The only constructor always overwrites these initial values, so they matter only as
            ''' a record of the same defaults that GetPartnerEmailingSettings uses when no row
            ''' exists.
            ''' </summary>
            Private iSendPDF As Boolean = False
            Private iSendIxlezaXML As Boolean = False
            Private iSendItems As Boolean = False
            Private iItemsExportType As Exporting.DataExporter.ExportType = Exporting.DataExporter.ExportType.CSVSemiColonDelimiter 'CSV Export Fomat with delimiter ;
            ''' <summary>
            ''' Recipients are kept as one string exactly as passed in; nothing here splits or
            ''' checks it.
            ''' </summary>
            Private iEmailRecipients As String = ""


            Public ReadOnly Property SendPDF() As Boolean
                Get
                    Return iSendPDF
                End Get
            End Property
            Public ReadOnly Property SendIxlezaXML() As Boolean
                Get
                    Return iSendIxlezaXML
                End Get
            End Property
            Public ReadOnly Property SendItems() As Boolean
                Get
                    Return iSendItems
                End Get
            End Property
            Public ReadOnly Property ItemsExportType() As Exporting.DataExporter.ExportType
                Get
                    Return iItemsExportType
                End Get
            End Property
            Public ReadOnly Property EmailRecipients() As String
                Get
                    Return iEmailRecipients
                End Get
            End Property


            Public Sub New(ByVal _SendPDF As Boolean, ByVal _SendIxlezaXML As Boolean, ByVal _SendItems As Boolean, ByVal _ItemsExportType As Exporting.DataExporter.ExportType, ByVal _EmailRecipients As String)
                iSendPDF = _SendPDF
                iSendIxlezaXML = _SendIxlezaXML
                iSendItems = _SendItems
                iItemsExportType = _ItemsExportType
                iEmailRecipients = _EmailRecipients
            End Sub
        End Class

        ''' <summary>
        ''' Same shape and rules as VydaneDoklady, but filled from the DL_ columns instead of the
        ''' VD_ ones.
        ''' </summary>
        Public Class DodaciListy
            Private iSendPDF As Boolean = False
            Private iSendIxlezaXML As Boolean = False
            Private iSendItems As Boolean = False
            Private iItemsExportType As Exporting.DataExporter.ExportType = Exporting.DataExporter.ExportType.CSVSemiColonDelimiter 'CSV Export Fomat with delimiter ;
            Private iEmailRecipients As String = ""

            Public ReadOnly Property SendPDF() As Boolean
                Get
                    Return iSendPDF
                End Get
            End Property
            Public ReadOnly Property SendIxlezaXML() As Boolean
                Get
                    Return iSendIxlezaXML
                End Get
            End Property
            Public ReadOnly Property SendItems() As Boolean
                Get
                    Return iSendItems
                End Get
            End Property
            Public ReadOnly Property ItemsExportType() As Exporting.DataExporter.ExportType
                Get
                    Return iItemsExportType
                End Get
            End Property
            Public ReadOnly Property EmailRecipients() As String
                Get
                    Return iEmailRecipients
                End Get
            End Property


            Public Sub New(ByVal _SendPDF As Boolean, ByVal _SendIxlezaXML As Boolean, ByVal _SendItems As Boolean, ByVal _ItemsExportType As Exporting.DataExporter.ExportType, ByVal _EmailRecipients As String)
                iSendPDF = _SendPDF
                iSendIxlezaXML = _SendIxlezaXML
                iSendItems = _SendItems
                iItemsExportType = _ItemsExportType
                iEmailRecipients = _EmailRecipients
            End Sub
        End Class


    End Class
#End Region


#Region "GetPartnerEmailingSettings"
    ''' <summary>
    ''' Only the first row returned for IDKontakt is read, and any further rows are ignored. A
    ''' missing row and any exception both produce the all-false, CSV, no-recipient defaults, so a
    ''' caller cannot tell a failed read from a partner with no settings.
    ''' </summary>
    Public Shared Function GetPartnerEmailingSettings(ByVal IDPartner As Integer) As EmailingSettings
        Dim oCMD As SqlClient.SqlCommand = Nothing
        Dim oDR As SqlClient.SqlDataReader = Nothing
        Try
            ' The shared Database.Connection is neither opened nor closed here; only the reader
            ' and the command are released, through Database.Close.
            oCMD = New SqlClient.SqlCommand("SELECT * FROM SYSTEM_KONTAKTY_Emailing WHERE IDKontakt=" & IDPartner, Database.Connection)
            oDR = oCMD.ExecuteReader
            If oDR.Read Then

                'Vystupni doklady
                Dim VD_SendPDF As Boolean = False
                Dim VD_SendIxlezaXML As Boolean = False
                Dim VD_SendItems As Boolean = False
                Dim VD_ItemsExportType As Exporting.DataExporter.ExportType = Exporting.DataExporter.ExportType.CSVSemiColonDelimiter 'CSV Export Fomat with delimiter ;
                Dim VD_EmailRecipients As String = ""

                ' A flag is true only when the column reads as exactly 1. NULL becomes '' through
                ' & "", and Val gives 0, so the flag is false. '1' gives true, while '2' or 'Y'
                ' give false.
                If Val(oDR("VD_SendPDF") & "") = 1 Then
                    VD_SendPDF = True
                Else
                    VD_SendPDF = False
                End If
                If Val(oDR("VD_SendIxlezaXML") & "") = 1 Then
                    VD_SendIxlezaXML = True
                Else
                    VD_SendIxlezaXML = False
                End If
                If Val(oDR("VD_SendItems") & "") = 1 Then
                    VD_SendItems = True
                Else
                    VD_SendItems = False
                End If
                ' The export type is the column's number cast to the enum, so NULL or non-numeric
                ' text becomes 0 rather than the CSVSemiColonDelimiter value assigned above. Val
                ' stops at the first non-numeric character, so '3x' becomes 3.
                VD_ItemsExportType = CInt(Val(oDR("VD_ItemsExportType") & ""))
                ' NULL becomes an empty string; outer spaces are trimmed, and the inner text is
                ' kept unchanged.
                VD_EmailRecipients = Trim(oDR("VD_EmailRecipients") & "")

                'DL
                Dim DL_SendPDF As Boolean = False
                Dim DL_SendIxlezaXML As Boolean = False
                Dim DL_SendItems As Boolean = False
                Dim DL_ItemsExportType As Exporting.DataExporter.ExportType = Exporting.DataExporter.ExportType.CSVSemiColonDelimiter 'CSV Export Fomat with delimiter ;
                Dim DL_EmailRecipients As String = ""

                ' The DL_ flags follow the same rule as the VD_ ones: only a value of 1 counts as
                ' true.
                If Val(oDR("DL_SendPDF") & "") = 1 Then
                    DL_SendPDF = True
                Else
                    DL_SendPDF = False
                End If
                If Val(oDR("DL_SendIxlezaXML") & "") = 1 Then
                    DL_SendIxlezaXML = True
                Else
                    DL_SendIxlezaXML = False
                End If
                If Val(oDR("DL_SendItems") & "") = 1 Then
                    DL_SendItems = True
                Else
                    DL_SendItems = False
                End If
                ' Same enum conversion as for VD_ItemsExportType, so NULL gives 0 here too.
                DL_ItemsExportType = CInt(Val(oDR("DL_ItemsExportType") & ""))
                DL_EmailRecipients = Trim(oDR("DL_EmailRecipients") & "")

                GetPartnerEmailingSettings = New EmailingSettings(New ClassDefiniton.VydaneDoklady(VD_SendPDF, VD_SendIxlezaXML, VD_SendItems, VD_ItemsExportType, VD_EmailRecipients), New ClassDefiniton.DodaciListy(DL_SendPDF, DL_SendIxlezaXML, DL_SendItems, DL_ItemsExportType, DL_EmailRecipients))
            Else
                ' No row for this partner: every option is off, with CSV export and no recipients.
                GetPartnerEmailingSettings = New EmailingSettings(New ClassDefiniton.VydaneDoklady(False, False, False, Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, ""), New ClassDefiniton.DodaciListy(False, False, False, Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, ""))
            End If
            ' This runs only on the success path. The Catch closes again only when the command
            ' exists, because a failure in the SqlCommand constructor leaves oCMD as Nothing.
            Database.Close(oDR, oCMD)


        Catch ex As Exception
            If oCMD IsNot Nothing Then Database.Close(oDR, oCMD)
            ' Same defaults as the no-row case; the exception itself is discarded without any
            ' report.
            Return New EmailingSettings(New ClassDefiniton.VydaneDoklady(False, False, False, Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, ""), New ClassDefiniton.DodaciListy(False, False, False, Exporting.DataExporter.ExportType.CSVSemiColonDelimiter, ""))

        End Try
    End Function
#End Region


#Region "GetPartnerEshopEmails"
    ''' <summary>
    ''' Reads EshopZak_email from every contact whose ID_Centraly equals IDPartner. Each distinct
    ''' non-empty address is returned once, in reader order, with the address as both key and value.
    ''' </summary>
    Public Shared Function GetPartnerEshopEmails(ByVal IDPartner As Integer) As Collection
        Dim oDR As SqlClient.SqlDataReader = Nothing
        Dim oCMD As New SqlClient.SqlCommand
        Try
            Dim _Collection As New Collection
            Dim sEmail As String = ""

            oCMD.CommandText = "SELECT EshopZak_email FROM SYSTEM_Kontakty WHERE ID_Centraly=" & IDPartner
            oCMD.Connection = Database.Connection
            oDR = oCMD.ExecuteReader
            Do While oDR.Read
                ' Trimming and then lowercasing turns ' Abc ' and 'abc' into the same 'abc', so
                ' the Contains check skips the second one. Without that check, Collection.Add
                ' would throw on the repeated key.
                sEmail = Trim(oDR("EshopZak_email") & "").ToLower
                If sEmail.Length > 0 Then
                    If Not _Collection.Contains(sEmail) Then _Collection.Add(sEmail, sEmail)
                End If
            Loop
            Return _Collection

        Catch ex As Exception
            ' In the Events interface the error goes to the event list instead of a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Any failure yields an empty collection, which UpdatePartnerEmailContacts then writes
            ' as an empty EshopEmails value.
            Return New Collection
        Finally
            ' This runs on every path; oDR is still Nothing if the query failed before
            ' ExecuteReader returned.
            Database.Close(oDR, oCMD)
        End Try
    End Function
#End Region

#Region "GetPartnerOthersEmails"
    ''' <summary>
    ''' Collects addresses of contact type 424 from two sources: the contact lists of the partner's
    ''' persons and the partner's own contact list. UNION removes exact duplicates across both
    ''' sources. The loop then removes entries that differ only in case or in outer spaces.
    ''' </summary>
    Public Shared Function GetPartnerOthersEmails(ByVal IDPartner As Integer) As Collection
        Dim oDR As SqlClient.SqlDataReader = Nothing
        Dim oCMD As New SqlClient.SqlCommand
        Try
            Dim sSQL As String
            Dim _Collection As Collection
            Dim sEmail As String = ""

            ' The inner Try reports errors and returns an empty collection. The outer Try exists
            ' so that its Finally closes the reader and command after any of the returns.
            Try
                ' A zero or negative ID returns an empty collection without running a query; the
                ' outer Finally still runs, with oDR still Nothing.
                If IDPartner < 1 Then Return New Collection
                _Collection = New Collection

                sSQL = "SELECT      ObsahKontaktu " & _
                    " FROM          SYSTEM_Kontakty_Osoby " & _
                    "                   LEFT JOIN " & _
                    "                   SYSTEM_Kontakty_Osoby_SeznamKontaktu ON SYSTEM_Kontakty_Osoby.ID = SYSTEM_Kontakty_Osoby_SeznamKontaktu.OsobaID " & _
                    "WHERE      SYSTEM_Kontakty_Osoby.ID_Kontakt =" & IDPartner & " AND TypKontaktuID = 424 " & _
                    "UNION SELECT ObsahKontaktu  " & _
                    "from SYSTEM_Kontakty_SeznamKontaktu where KontaktID =" & IDPartner & " AND TypKontaktuID = 424 "

                oCMD.CommandText = sSQL
                oCMD.Connection = Database.Connection
                oDR = oCMD.ExecuteReader
                Do While oDR.Read
                    ' Same normalising and duplicate guard as in GetPartnerEshopEmails.
                    sEmail = Trim(oDR("ObsahKontaktu") & "").ToLower
                    If sEmail.Length > 0 Then
                        If Not _Collection.Contains(sEmail) Then _Collection.Add(sEmail, sEmail)
                    End If
                Loop
                Return _Collection

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return New Collection
            End Try
        Finally
            Database.Close(oDR, oCMD)
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Rewrites the partner's EshopEmails and OtherEmails columns from the two lookups. Each lookup
    ''' returns an empty collection on error, so a failed lookup stores an empty string instead of
    ''' keeping the old value.
    ''' </summary>
    Public Shared Sub UpdatePartnerEmailContacts(ByVal IDPartner As Integer)
        Try

            Dim oCMD As SqlClient.SqlCommand
            Dim _iEshopEmails As Collection = GetPartnerEshopEmails(IDPartner)
            Dim _iotherEmails As Collection = GetPartnerOthersEmails(IDPartner)
            Dim sEshopEmails As String = ""
            Dim sOtherEmails As String = ""
            Dim I, Y As Integer
            ' Collection indexes start at 1. An address is appended only while the text built so
            ' far plus that address stays under 400 characters, and separators are not counted in
            ' this test. Example: with 395 characters built, a 4-character address is added (399),
            ' but a 5-character one is skipped (400), and a later, shorter address can still be
            ' added.
            If _iEshopEmails.Count > 0 Then
                For I = 1 To _iEshopEmails.Count
                    If sEshopEmails.Length + _iEshopEmails.Item(I).ToString.Length < 400 Then
                        If I < _iEshopEmails.Count Then
                            sEshopEmails = sEshopEmails & _iEshopEmails.Item(I).ToString & ";"
                        Else
                            sEshopEmails = sEshopEmails & _iEshopEmails.Item(I).ToString
                        End If
                    End If
                Next
                ' When the last item was skipped, the text ends with the separator of the item
                ' before it, so that trailing ';' is removed here.
                If sEshopEmails.EndsWith(";") Then sEshopEmails = sEshopEmails.Substring(0, sEshopEmails.Length - 1)
            End If
            If _iotherEmails.Count > 0 Then
                For Y = 1 To _iotherEmails.Count
                    If sOtherEmails.Length + _iotherEmails.Item(Y).ToString.Length < 400 Then
                        If Y < _iotherEmails.Count Then
                            ' Addresses already held in the e-shop collection are left out,
                            ' matched by their lowercased key, even when that address did not fit
                            ' into sEshopEmails.
                            If Not _iEshopEmails.Contains(CStr(_iotherEmails.Item(Y))) Then
                                sOtherEmails = sOtherEmails & _iotherEmails.Item(Y).ToString & ";"
                            End If
                        Else
                            If Not _iEshopEmails.Contains(CStr(_iotherEmails.Item(Y))) Then sOtherEmails = sOtherEmails & _iotherEmails.Item(Y).ToString
                        End If
                    End If
                Next
                If sOtherEmails.EndsWith(";") Then sOtherEmails = sOtherEmails.Substring(0, sOtherEmails.Length - 1)
            End If
            ' Both address strings are passed as parameters, while the partner ID is joined into
            ' the statement text. If no row has that ID, nothing changes and no error is raised.
            oCMD = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET EshopEmails=@EshopEmails, OtherEmails=@OtherEmails WHERE ID=" & IDPartner, Database.Connection)
            oCMD.Parameters.AddWithValue("@EshopEmails", sEshopEmails)
            oCMD.Parameters.AddWithValue("@OtherEmails", sOtherEmails)
            oCMD.ExecuteNonQuery()
            Database.Close(oCMD)
        Catch ex As Exception
            ' Errors are only reported; the caller gets no sign that the update failed.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub

End Class
End Namespace
