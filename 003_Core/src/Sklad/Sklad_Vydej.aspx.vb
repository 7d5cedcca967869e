' Reads single fields of warehouse document rows by ID through ADODB recordsets, all over one
' connection set when the instance is built. Each member opens a read-only recordset, reads a
' column of the first row and closes the recordset. When no row matches, it returns a fallback:
' -1, an empty string or a midnight date.
Imports Core.NETCore.Database.Proc

Namespace Sklad
Public Class Vydej


    Dim ADO As ADODB.Connection = Nothing


    ''' <summary>
    ''' Every access builds a new instance over the session's current ADO connection, so nothing is
    ''' cached between calls.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As Vydej
        Get
            Return New Vydej(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Vydej
        Get
            Return New Vydej(AdoCn)
        End Get
    End Property

    Public Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub
    ''' <summary>
    ''' Returns ID_Prijemka from DOKLADY_Polozky. Val of the value joined with "" turns null into 0,
    ''' so a null, zero or negative value, or a missing row, gives -1. For example, 42 returns 42.
    ''' </summary>
    Public Function IDVydejkykPolozce(ByVal IDPolozka As Integer) As Integer

        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM DOKLADY_Polozky WHERE ID=" & IDPolozka, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not Rs.EOF = True Then
            If Val(Rs("ID_Prijemka").Value & "") > 0 Then
                IDVydejkykPolozce = Val(Rs("ID_Prijemka").Value & "")
            Else
                IDVydejkykPolozce = -1
            End If
        Else
            IDVydejkykPolozce = -1
        End If
        Rs.Close()
        Rs = Nothing
    End Function
    ''' <summary>
    ''' Reads ID_Dodavatel from DOKLADY_Prijemky with the same -1 fallback rules.
    ''' </summary>
    Public Function IDOdberatelekVydejce(ByVal IDVydejka As Integer) As Integer

        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM DOKLADY_Prijemky WHERE ID=" & IDVydejka, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not Rs.EOF = True Then
            If Val(Rs("ID_Dodavatel").Value & "") > 0 Then
                IDOdberatelekVydejce = Val(Rs("ID_Dodavatel").Value & "")
            Else
                IDOdberatelekVydejce = -1
            End If
        Else
            IDOdberatelekVydejce = -1
        End If
        Rs.Close()
        Rs = Nothing
    End Function
    ''' <summary>
    ''' This is the default property, so indexing an instance, as in DefaultInstance(7), returns the
    ''' trimmed Cislo, or "" when no row exists.
    ''' </summary>
    Default Public ReadOnly Property CisloVydejky(ByVal IDVydejka As Integer) As String
        Get
            Dim Rs As New ADODB.Recordset
            Rs.Open("SELECT * FROM DOKLADY_Prijemky WHERE ID=" & IDVydejka, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not Rs.EOF = True Then
                CisloVydejky = Trim(Rs("Cislo").Value & "")
            Else
                CisloVydejky = ""
            End If
            Rs.Close()
            Rs = Nothing
        End Get
    End Property
    Public ReadOnly Property DatumVydejky(ByVal IDVydejka As Integer) As Date
        Get
            Dim Rs As New ADODB.Recordset
            Rs.Open("SELECT * FROM DOKLADY_Prijemky WHERE ID=" & IDVydejka, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ' If Datum cannot be converted to Date, Finally still closes the recordset before the
            ' exception leaves the property.
            Try
                If Not Rs.EOF = True Then
                    DatumVydejky = Rs("Datum").Value
                Else
                    ' The time-only literal equals Date.MinValue, which callers can test to detect
                    ' a missing row.
                    DatumVydejky = #12:00:00 AM#
                End If
            Finally
                Rs.Close()
            End Try
            Rs = Nothing
        End Get
    End Property
End Class
End Namespace
