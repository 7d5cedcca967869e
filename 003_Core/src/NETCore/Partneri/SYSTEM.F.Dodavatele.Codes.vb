' Strips a supplier-specific number of leading and trailing characters from scanned barcodes. Both
' counts are stored per supplier in SYSTEM_Kontakty and are read or written through indexed
' properties on the ADO connection the instance was built with. UpravitKod reads both counts and
' trims the code by them.
Imports Core.NETCore.UserInterface.UI
Namespace NETCore.Partneri
Public Class BarCodes
    ''' <summary>
    ''' Every query and update of the instance runs on this connection. DefaultInstance uses the
    ''' current session's connection and CustomInstance the one passed in, and each access builds a
    ''' new object.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing

    Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub

    Public Shared ReadOnly Property DefaultInstance() As BarCodes
        Get
            Return New BarCodes(Core.CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As BarCodes
        Get
            Return New BarCodes(AdoCn)
        End Get
    End Property
    Public Function UpravitKod(ByVal BarCode As String, ByVal IDDodavatel As Integer) As String
        Try
            ' Each call issues two SELECTs, one per count; a missing supplier or a non-numeric
            ' value yields 0.
            Dim Pocatek As Single = Me.NeplatneZnaky_Pocatek(IDDodavatel)
            Dim Konec As Single = Me.NeplatneZnaky_Konec(IDDodavatel)

            If Pocatek = 0 And Konec = 0 Then
                UpravitKod = BarCode : Exit Function
            End If
            ' A code no longer than both counts together is returned unchanged rather than cut to
            ' nothing.
            If Len(BarCode) <= Pocatek + Konec Then
                UpravitKod = BarCode : Exit Function
            End If
            ' Example: start 2, end 1 and code ABCDEF (6 chars) give Mid from position 3 for 6-3=3
            ' chars, so CDE.
            UpravitKod = Mid(BarCode, Pocatek + 1, BarCode.Length - (Konec + Pocatek))
        Catch
            ' If RaiseErr returns, an empty string is the result.
            RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, False)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Because this is the default property, instance(id) reads or sets the leading count.
    ''' </summary>
    Default Public Property NeplatneZnaky_Pocatek(ByVal IDDodavatel As Integer) As Single
        Get
            'vychozi
            Dim Rs As New ADODB.Recordset
            Rs.Open("SELECT * FROM SYSTEM_Kontakty WHERE ID=" & IDDodavatel, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                NeplatneZnaky_Pocatek = Val(Rs.Fields("BarCode_NZ_Pocatek").Value & "")
            Else
                NeplatneZnaky_Pocatek = 0
            End If
            Rs.Close() : Rs = Nothing
        End Get
        Set(ByVal Value As Single)
            'vychozi
            Dim Rs As New ADODB.Recordset
            ' The setter writes through the connection given to the constructor. With
            ' CustomInstance, reads and writes therefore use the same connection.
            Rs.Open("UPDATE SYSTEM_Kontakty SET BarCode_NZ_Pocatek=" & Value & " WHERE ID=" & IDDodavatel, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Rs = Nothing
        End Set
    End Property

    Public Property NeplatneZnaky_Konec(ByVal IDDodavatel As Integer) As Single
        Get
            'vychozi
            Dim Rs As New ADODB.Recordset
            Rs.Open("SELECT * FROM SYSTEM_Kontakty WHERE ID=" & IDDodavatel, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                NeplatneZnaky_Konec = Val(Rs.Fields("BarCode_NZ_Konec").Value & "")
            Else
                NeplatneZnaky_Konec = 0
            End If
            Rs.Close() : Rs = Nothing
        End Get
        Set(ByVal Value As Single)
            'vychozi
            Dim Rs As New ADODB.Recordset
            Rs.Open("UPDATE SYSTEM_Kontakty SET BarCode_NZ_Konec=" & Value & " WHERE ID=" & IDDodavatel, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Rs = Nothing
        End Set
    End Property

End Class
End Namespace
