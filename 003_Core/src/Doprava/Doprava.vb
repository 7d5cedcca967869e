' Reads carrier and transport settings from the database and writes a weight to a consignment-note
' row, all through one ADODB connection passed in at construction. Info holds that connection, and
' each public function runs its own short query against it. Most functions look up one
' DOPRAVA_CIS_Dopravci or DOPRAVA_CIS_SeznamDoprav row by ID and return one trimmed column or a
' 0/1 flag. Importer holds a connection in the same way but has no operations beyond construction.
' No state is kept between calls except the connection, so the functions can be called in any
' order.
Imports ADODB

Namespace Doprava
    ''' <summary>
    ''' Query wrapper for carrier configuration; every lookup returns a neutral value ("" or False)
    ''' when no row matches the given ID, instead of raising.
    ''' </summary>
    Public Class Info
        ''' <summary>
        ''' Connection shared by every query in the instance; it is supplied by the caller and never
        ''' opened or closed here.
        ''' </summary>
        Dim ADO As ADODB.Connection = Nothing

        Sub New(ByVal AdoCn As ADODB.Connection)
            ADO = AdoCn
        End Sub

#Region "Singleton"
        ''' <summary>
        ''' Despite the region name, each access builds a new Info around the connection exposed by
        ''' CurrentConnection.mdCurrent, so callers do not share an instance.
        ''' </summary>
        Public Shared ReadOnly Property DefaultInstance() As Info
            Get
                Return New Info(CurrentConnection.mdCurrent.ADO)
            End Get
        End Property

        ''' <summary>
        ''' Same as DefaultInstance but for a caller-chosen connection, such as a second database.
        ''' </summary>
        Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Info
            Get
                Return New Info(AdoCn)
            End Get
        End Property
#End Region

        'úprava nákl. listu
        Public Function PridatVahukNakladovemuListu(ByVal IDZasilky As Integer, ByVal Vaha As String) As Boolean
            ' Stores the weight as text in Hmotnost_Zasilky of the consignment note whose ID
            ' matches IDZasilky; it returns True whenever the statement runs without throwing,
            ' even if no row matched.
            Dim Rs As New ADODB.Recordset
            ' Vaha is trimmed and its single quotes are doubled so it stays inside the SQL string
            ' literal, e.g. " 12'5 " becomes '12''5'.
            Rs.Open("UPDATE DOPRAVA_NakladoveListy SET Hmotnost_Zasilky='" & Replace(Trim(Vaha), "'", "''") & "' WHERE ID=" & IDZasilky, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Rs = Nothing
            PridatVahukNakladovemuListu = True
        End Function

        'for mail
        Public Function CustID(ByVal Typ As Dopravci) As String
            ' Returns the trimmed CustID column of the carrier row, for use when building mail.
            Dim rs As New ADODB.Recordset
            ' Typ is concatenated into the WHERE clause as the ID to match; a missing row falls
            ' through to the empty-string branch.
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                ' Appending "" turns a DBNull field into an empty string before Trim, so null
                ' columns return "" rather than failing.
                CustID = Trim(rs("CustID").Value & "")
            Else
                CustID = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        'odeslat přes mail
        Public Function SendMail(ByVal Typ As Dopravci) As Boolean
            ' Reports whether the carrier is set to send by mail, read from the Odeslat column.
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                ' Val gives 0 for an empty or null field, so only a value that parses to exactly 1
                ' counts as on; "2" or "yes" give False.
                If Val(rs("Odeslat").Value & "") = 1 Then
                    SendMail = True
                Else
                    SendMail = False
                End If
            Else
                SendMail = False
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Returns the carrier's trimmed Email column, or "" when no row matches.
        ''' </summary>
        Public Function SendMail_Adr(ByVal Typ As Dopravci) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                SendMail_Adr = Trim(rs("Email").Value & "")
            Else
                SendMail_Adr = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Returns the tracking address stored for a transport type in DOPRAVA_CIS_SeznamDoprav, or
        ''' "" when the ID is not found.
        ''' </summary>
        Public Function SledovaniOnlineAdresa(ByVal ID As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav where ID=" & ID, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                SledovaniOnlineAdresa = Trim(rs("Sledovani_Adresa").Value & "")
            Else
                SledovaniOnlineAdresa = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' True only when the Sledovani column of the transport row parses to 1; a missing row or
        ''' null value gives False.
        ''' </summary>
        Public Function SledovaniOnline(ByVal ID As Integer) As Boolean
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav where ID=" & ID, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rs.EOF Then
                If Val(rs("Sledovani").Value & "") = 1 Then
                    SledovaniOnline = True
                Else
                    SledovaniOnline = False
                End If
            Else
                SledovaniOnline = False
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Returns the trimmed NazevDopravy of the transport row with this ID, or "" if none.
        ''' </summary>
        Public Function DopravaNazev(ByVal ID As Integer) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav where ID=" & ID, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                DopravaNazev = Trim(rs("NazevDopravy").Value & "")
            Else
                DopravaNazev = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Returns the mail subject (Predmet) configured for the carrier.
        ''' </summary>
        Public Function SendMail_Predmet(ByVal Typ As Dopravci) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                SendMail_Predmet = Trim(rs("Predmet").Value & "")
            Else
                SendMail_Predmet = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Returns the mail body (Text) configured for the carrier, trimmed at both ends.
        ''' </summary>
        Public Function SendMail_Text(ByVal Typ As Dopravci) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                SendMail_Text = Trim(rs("Text").Value & "")
            Else
                SendMail_Text = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        'odeslat přes ftp
        Public Function FtpSend(ByVal Typ As Dopravci) As Boolean
            ' Reports whether the carrier is set to send by FTP, using the same 0/1 rule on
            ' OdeslatFTP as SendMail.
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                If Val(rs("OdeslatFTP").Value & "") = 1 Then
                    FtpSend = True
                Else
                    FtpSend = False
                End If
            Else
                FtpSend = False
            End If
            rs.Close()
            rs = Nothing
        End Function

        'odeslat přes webservice
        Public Function WebServiceSend(ByVal Typ As Dopravci) As Boolean
            ' Reports whether the carrier is set to send through a web service, from
            ' OdeslatWebService, with the same 0/1 rule.
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                If Val(rs("OdeslatWebService").Value & "") = 1 Then
                    WebServiceSend = True
                Else
                    WebServiceSend = False
                End If
            Else
                WebServiceSend = False
            End If
            rs.Close()
            rs = Nothing
        End Function

        'odeslat přes webservice
        Public Function WebServiceURL(ByVal Typ As Dopravci) As String
            ' Returns the configured web service URL for the carrier, or "" when the row or value
            ' is absent.
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                WebServiceURL = Trim(rs("WebServiceURL").Value & "")
            Else
                WebServiceURL = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Returns the FTPServer column for the carrier; together with FtpSend_User and
        ''' FtpSend_Password it gives the FTP connection details, each read in a separate query.
        ''' </summary>
        Public Function FtpSend_server(ByVal Typ As Dopravci) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                FtpSend_server = Trim(rs("FTPServer").Value & "")
            Else
                FtpSend_server = ""
            End If
            rs.Close()
            rs = Nothing
        End Function
        ''' <summary>
        ''' Returns the FTPUser column for the carrier, trimmed.
        ''' </summary>
        Public Function FtpSend_User(ByVal Typ As Dopravci) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                FtpSend_User = Trim(rs("FTPUser").Value & "")
            Else
                FtpSend_User = ""
            End If
            rs.Close()
            rs = Nothing
        End Function
        ''' <summary>
        ''' Returns the FTPPass column for the carrier, trimmed; surrounding spaces in the stored
        ''' value are therefore lost.
        ''' </summary>
        Public Function FtpSend_Password(ByVal Typ As Dopravci) As String
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM DOPRAVA_CIS_Dopravci where ID=" & Typ, ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                FtpSend_Password = Trim(rs("FTPPass").Value & "")
            Else
                FtpSend_Password = ""
            End If
            rs.Close()
            rs = Nothing
        End Function

    End Class
    ''' <summary>
    ''' Holds a connection in the same way as Info; besides construction and its two factory
    ''' properties it has no members.
    ''' </summary>
    Public Class Importer
        ''' <summary>
        ''' Connection supplied at construction and kept for the life of the instance.
        ''' </summary>
        Dim ADO As ADODB.Connection = Nothing

        Sub New(ByVal AdoCn As ADODB.Connection)
            ADO = AdoCn
        End Sub

#Region "Singleton"
        ''' <summary>
        ''' Like Info.DefaultInstance, each access returns a new Importer bound to the current
        ''' connection.
        ''' </summary>
        Public Shared ReadOnly Property DefaultInstance() As Importer
            Get
                Return New Importer(CurrentConnection.mdCurrent.ADO)
            End Get
        End Property

        Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Importer
            Get
                Return New Importer(AdoCn)
            End Get
        End Property
#End Region

    End Class
End Namespace
