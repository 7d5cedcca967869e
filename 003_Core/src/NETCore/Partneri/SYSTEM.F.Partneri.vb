' Resolves contact persons by ID: a contact-list entry to its person, a person to the partner they
' belong to, and a person to a display name. Each member runs one SELECT on the instance's ADO
' connection and returns -1 or an empty string when the row is missing.
Namespace NETCore.Partneri
Public Class Osoby
    Private ADO As ADODB.Connection = Nothing

    Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub

    Public Shared ReadOnly Property DefaultInstance() As Osoby
        Get
            Return New Osoby(Core.CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Osoby
        Get
            Return New Osoby(AdoCn)
        End Get
    End Property

    ''' <summary>
    ''' Reads OsobaID of the SYSTEM_Kontakty_Osoby_SeznamKontaktu row with the given ID; a NULL or
    ''' non-numeric value yields 0 through Val.
    ''' </summary>
    Public Function GetIDOsobyKeKontaktu(ByVal IDKontakt As Integer) As Integer
        Dim Rs As New ADODB.Recordset, ID As Integer
        Rs.Open("SELECT * from SYSTEM_Kontakty_Osoby_SeznamKontaktu where ID=" & IDKontakt, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rs.EOF = False Then
            ID = Val(Rs.Fields("OsobaID").Value & "")
        Else
            ID = -1
        End If
        Rs.Close()
        Rs = Nothing : Return ID
    End Function

    ''' <summary>
    ''' This is the default property, so instance(idOsoby) returns the person's ID_Kontakt.
    ''' </summary>
    Default Public ReadOnly Property IDPartnera(ByVal IDOsoby As Integer) As Integer
        Get
            Dim Rs As New ADODB.Recordset, ID As Integer
            Rs.Open("SELECT * from SYSTEM_Kontakty_Osoby where ID=" & IDOsoby, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Rs.EOF = False Then
                ID = Val(Rs.Fields("ID_Kontakt").Value & "")
            Else
                ID = -1
            End If
            Rs.Close()
            Rs = Nothing : Return ID
        End Get
    End Property

    Public ReadOnly Property JmenoOsoby(ByVal IDOsoby As Integer) As String
        Get
            Dim Rs As New ADODB.Recordset, sNev As String
            Rs.Open("SELECT * from SYSTEM_Kontakty_Osoby where ID=" & IDOsoby, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Rs.EOF = False Then
                ' Titles and names are joined with single spaces and only the outer spaces are
                ' trimmed. Empty titles around X and Y give X Y, but an empty first name leaves
                ' two spaces inside.
                sNev = Trim(Rs.Fields("TitulPred").Value & "") & " " & Trim(Rs.Fields("Jmeno").Value & "") & " " & Trim(Rs.Fields("Prijmeni").Value & "") & " " & Trim(Rs.Fields("TitulZa").Value & "")
            Else
                sNev = "" 'nenalezeno
            End If
            Rs.Close()
            Rs = Nothing : Return Trim(sNev)
        End Get
    End Property

End Class
End Namespace
