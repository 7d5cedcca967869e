' Loads one stock-state export configuration from the EXPORTY_StavSkladu_Settings table and
' returns it as a read-only Settings object. GetExportSettings queries by export ID, converts each
' column with Val, Trim and equals-one tests, and passes the results to the Settings constructor,
' whose thirteen parameters are matched by position. A non-positive ID, a missing row and any
' exception all return the same default object with ID -1, so callers can check ID to see whether
' a real row was loaded.
Namespace Setting
Public Class SettingForExportStavuSkladu
    ''' <summary>
    ''' Each read builds a new Settings object and runs a new query, because nothing is cached.
    ''' </summary>
    Public Shared ReadOnly Property GetExportSettings(ByVal IDExport As Integer) As Settings
        Get
            'properties
            Dim ID As Integer = -1
            Dim Format As Core.NETCore.Sklad.Export.ExportType = Core.NETCore.Sklad.Export.ExportType.Dorvonia
            Dim IDSklad As Integer = -1
            Dim OutputFile As String = "" '* jméno 
            Dim OutputFolder As String = "" '* lokace
            Dim FTPUpload As Boolean = False '<---- jestli insert do ftp
            Dim FTPServer As String = ""
            Dim FTPLogin As String = ""
            Dim FTPPass As String = ""
            Dim FTPFileName As String = ""
            Dim FTPUseActive As Boolean = False 'pasivni nebo aktivni
            Dim ZahrnoutNuloveStavy As Boolean = False

            Dim dr As SqlClient.SqlDataReader = Nothing
            Dim cmd As New SqlClient.SqlCommand
            Dim Prirazka As Double = 0
            Try

                If IDExport > 0 Then

                    ' IDExport is an Integer, so the concatenated text can only be digits with an
                    ' optional sign. WITH (NOLOCK) reads without waiting for locks, so it can
                    ' return a row that has not yet been committed.
                    cmd.CommandText = "SELECT * FROM EXPORTY_StavSkladu_Settings WITH (NOLOCK) WHERE ID=" & IDExport
                    cmd.Connection = NETCore.Database.Connection
                    dr = cmd.ExecuteReader
                    If dr.Read Then
                        ' Appending an empty string turns DBNull into text before Val, so a NULL
                        ' column becomes 0 or an empty string. CInt converts IDFormat and passes
                        ' it as the ExportType argument, so the stored number is used as the enum
                        ' value. Each flag is True only when its column is numerically 1: '1'
                        ' gives True, while '2', 'Y' or NULL give False. Prirazka is passed to
                        ' cSysnum directly, and it comes before ZahrnoutNuloveStavy in the
                        ' argument order.
                        Return New Settings(IDExport, CInt(Val(dr("IDFormat") & "")), CInt(Val(dr("IDSklad") & "")), Trim(dr("OutputFile") & ""), Trim(dr("OutputFolder") & ""), CBool(IIf(Val(dr("FTPUpload") & "") = 1, True, False)), Trim(dr("FTPServer") & ""), Trim(dr("FTPLogin") & ""), Trim(dr("FTPPass") & ""), Trim(dr("FTPFileName") & ""), CBool(IIf(Val(dr("FTPActive") & "") = 1, True, False)), NETCore.Database.cSysnum(dr("Prirazka")), CBool(IIf(Val(dr("ZahrnoutNuloveStavy") & "") = 1, True, False)))
                    Else
                        ' When no row matches, the caller gets the same result as for an ID of
                        ' zero or below.
                        Return New Settings(-1, Core.NETCore.Sklad.Export.ExportType.Dorvonia, -1, "", "", False, "", "", "", "", False, 0, False)
                    End If
                Else
                    Return New Settings(-1, Core.NETCore.Sklad.Export.ExportType.Dorvonia, -1, "", "", False, "", "", "", "", False, 0, False)
                End If
            Catch ex As Exception
                ' The exception is not rethrown, so a failed query or conversion shows up only as
                ' the default object with ID -1.
                Return New Settings(-1, Core.NETCore.Sklad.Export.ExportType.Dorvonia, -1, "", "", False, "", "", "", "", False, 0, False)
            Finally
                ' This block also runs after each Return above. dr is still Nothing here when the
                ' ID check skipped the query or the query failed before ExecuteReader.
                NETCore.Database.Close(dr, cmd)
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Holds the configuration of one export. The values cannot change after construction, because
    ''' each property only returns its backing field and no property has a setter.
    ''' </summary>
    Public Class Settings

        ''' <summary>
        ''' The constructor assigns all thirteen fields, so these initial values are always
        ''' replaced.
        ''' </summary>
        Private iID As Integer = -1
        Private iFormat As NETCore.Sklad.Export.ExportType = NETCore.Sklad.Export.ExportType.Dorvonia
        Private iIDSklad As Integer = -1
        Private iOutputFile As String = ""
        Private iOutputFolder As String = ""
        '<---- jestli insert do ftp
        Private iFTPUload As Boolean = False
        Private iFTPServer As String = ""
        Private iFTPLogin As String = ""
        Private iFTPass As String = ""
        Private iFTPFileName As String = ""
        Private iFTPUseActive As Boolean = False
        Private iPrirazka As Double = 0
        Private iZahrnoutNuloveStavy As Boolean = False
        Public ReadOnly Property ID As Integer
            Get
                Return iID
            End Get
        End Property
        Public ReadOnly Property Format As NETCore.Sklad.Export.ExportType
            Get
                Return iFormat
            End Get
        End Property
        Public ReadOnly Property IDSklad As Integer
            Get
                Return iIDSklad
            End Get
        End Property
        Public ReadOnly Property OutputFile As String
            Get
                Return iOutputFile
            End Get
        End Property
        Public ReadOnly Property OutputFolder As String
            Get
                Return iOutputFolder
            End Get
        End Property
        '<---- jestli insert do ftp
        Public ReadOnly Property FTPUpload As Boolean
            Get
                Return iFTPUload
            End Get
        End Property
        Public ReadOnly Property FTPServer As String
            Get
                Return iFTPServer
            End Get
        End Property
        Public ReadOnly Property FTPLogin As String
            Get
                Return iFTPLogin
            End Get
        End Property
        Public ReadOnly Property FTPPass As String
            Get
                Return iFTPass
            End Get
        End Property
        Public ReadOnly Property FTPFilename As String
            Get
                Return iFTPFileName
            End Get
        End Property
        Public ReadOnly Property FTPUseActive As Boolean
            Get
                Return iFTPUseActive
            End Get
        End Property

        Public ReadOnly Property ZahrnoutNuloveStavy() As Boolean
            Get
                Return iZahrnoutNuloveStavy
            End Get
        End Property

        Public ReadOnly Property Prirazka() As Double
            Get
                Return iPrirazka
            End Get
        End Property

        ''' <summary>
        ''' Arguments are matched by position, and several parameters share a type, so swapping two
        ''' strings or two booleans still compiles. Prirazka comes before ZahrnoutNuloveStavy here,
        ''' which is the reverse of the field order.
        ''' </summary>
        Public Sub New(ByVal _ID As Integer, ByVal _Format As NETCore.Sklad.Export.ExportType, ByVal _IDSklad As Integer, ByVal _OutputFile As String, ByVal _OutputFolder As String, ByVal _FTPUload As Boolean, ByVal _FTPServer As String, ByVal _FTPLogin As String, ByVal _FTPass As String, ByVal _FTPFileName As String, ByVal _FTPUseActive As Boolean, ByVal _Prirazka As Double, ByVal _ZahrnoutNuloveStavy As Boolean)
            iID = _ID
            iFormat = _Format
            iIDSklad = _IDSklad
            iOutputFile = _OutputFile
            iOutputFolder = _OutputFolder
            iFTPUload = _FTPUload
            iFTPServer = _FTPServer
            iFTPLogin = _FTPLogin
            iFTPass = _FTPass
            iFTPFileName = _FTPFileName
            iFTPUseActive = _FTPUseActive
            iPrirazka = _Prirazka
            iZahrnoutNuloveStavy = _ZahrnoutNuloveStavy
        End Sub
    End Class
End Class
End Namespace
