' Locks and unlocks UCTO_DPH rows, either all rows of one document or one row by ID, and reads
' back a row's lock flag, locking user and lock time. All statements run through Recordset.Open on
' the ADODB connection given at construction. Lock and unlock are guarded in the WHERE clause, so
' repeating either call changes nothing. Uzamceno is the default property, so an instance can be
' indexed directly with a row ID.
Namespace Ucto.DPH
    Public Class Zamek
        Private ADO As ADODB.Connection = Nothing
        Public Sub New(ByVal AdoCn As ADODB.Connection)
            ADO = AdoCn

        End Sub
        ''' <summary>
        ''' Each access builds a new Zamek bound to the current session's ADO connection at that
        ''' moment.
        ''' </summary>
        Public Shared ReadOnly Property DefaultInstance() As Zamek
            Get
                Dim inst As New Zamek(CurrentConnection.mdCurrent.ADO)
                Return inst
            End Get
        End Property
        Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Zamek
            Get
                Dim inst As New Zamek(AdoCn)
                Return inst
            End Get
        End Property

        ''' <summary>
        ''' Sets the flag to 1, stamps the server time and the current user's ID. Only rows whose
        ''' flag is 0 or null are touched, so an existing lock keeps its original date and user.
        ''' </summary>
        Public Sub UzamknoutDoklad(ByVal IDDoklad As Integer)
            Dim rd As New ADODB.Recordset
            rd.Open("UPDATE UCTO_DPH " & _
                    "SET    Uzamceno = 1, " & _
                    "       Uzamceno_Datum = GetDate(), " & _
                    "       Uzamceno_IDUzivatel = " & CurrentConnection.mdCurrent.User.ID & _
                    " FROM   UCTO_DPH " & _
                    "WHERE  isnull(Uzamceno,0)=0 AND " & _
                    "       ID_Doklad=" & IDDoklad & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End Sub
        ''' <summary>
        ''' Clears the flag, nulls the date and sets the user to -1. Only rows whose flag is nonzero
        ''' are touched, so a flag of 2 is also reset here.
        ''' </summary>
        Public Sub OdemknoutDoklad(ByVal IDDoklad As Integer)
            Dim rd As New ADODB.Recordset
            rd.Open("UPDATE UCTO_DPH " & _
                    "SET    Uzamceno = 0, " & _
                    "       Uzamceno_Datum = null, " & _
                    "       Uzamceno_IDUzivatel = -1" & _
                    " FROM   UCTO_DPH " & _
                    "WHERE  isnull(Uzamceno,0)<>0 AND " & _
                    "       ID_Doklad=" & IDDoklad & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End Sub


        ''' <summary>
        ''' Single-row form of UzamknoutDoklad, keyed by UCTO_DPH.ID instead of ID_Doklad.
        ''' </summary>
        Public Sub Uzamknout(ByVal IDZaznam As Integer)
            Dim rd As New ADODB.Recordset
            rd.Open("UPDATE UCTO_DPH " & _
                    "SET    Uzamceno = 1, " & _
                    "       Uzamceno_Datum = GetDate(), " & _
                    "       Uzamceno_IDUzivatel = " & CurrentConnection.mdCurrent.User.ID & _
                    " FROM   UCTO_DPH " & _
                    "WHERE  isnull(Uzamceno,0)=0 AND " & _
                    "       ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End Sub

        ''' <summary>
        ''' Single-row form of OdemknoutDoklad with the same reset values.
        ''' </summary>
        Public Sub Odemknout(ByVal IDZaznam As Integer)
            Dim rd As New ADODB.Recordset
            rd.Open("UPDATE UCTO_DPH " & _
                    "SET    Uzamceno = 0, " & _
                    "       Uzamceno_Datum = null, " & _
                    "       Uzamceno_IDUzivatel = -1" & _
                    " FROM   UCTO_DPH " & _
                    "WHERE  isnull(Uzamceno,0)<>0 AND " & _
                    "       ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End Sub

        ''' <summary>
        ''' Only a flag of exactly 1 reads as locked. A null, 0 or any other value, such as 2, reads
        ''' as Odemceno, even though Odemknout treats 2 as locked. A missing row gives _NA.
        ''' </summary>
        Default Public ReadOnly Property Uzamceno(ByVal IDZaznam As Integer) As Core.Ucto.Enums.StavZamku
            Get
                Dim rd As New ADODB.Recordset
                rd.Open("SELECT * from UCTO_DPH WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If rd.EOF = False Then
                    If Val(rd.Fields("Uzamceno").Value & "") = 1 Then
                        Uzamceno = Enums.StavZamku.Uzamceno
                    Else
                        Uzamceno = Enums.StavZamku.Odemceno
                    End If
                Else
                    Uzamceno = Enums.StavZamku._NA
                End If
                rd.Close()
                rd = Nothing

            End Get
        End Property

        ''' <summary>
        ''' A null user ID becomes 0 through Val; a missing row gives -1, the same value Odemknout
        ''' writes.
        ''' </summary>
        Public ReadOnly Property IDUzamknul(ByVal IDZaznam As Integer) As Integer
            Get
                Dim rd As New ADODB.Recordset
                rd.Open("SELECT * from UCTO_DPH WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If rd.EOF = False Then
                    IDUzamknul = Val(rd.Fields("Uzamceno_IDUzivatel").Value & "")
                Else
                    IDUzamknul = -1
                End If
                rd.Close()
                rd = Nothing

            End Get
        End Property
        ''' <summary>
        ''' The stored value is turned into text and parsed back by DateTimeFromString, with an
        ''' empty string when it is null. A missing row gives Nothing, which for Date is
        ''' DateTime.MinValue.
        ''' </summary>
        Public ReadOnly Property DatumUzamceni(ByVal IDZaznam As Integer) As Date
            Get
                Dim rd As New ADODB.Recordset
                rd.Open("SELECT * from UCTO_DPH WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If rd.EOF = False Then
                    DatumUzamceni = DateTime.mdDateTime.DateTimeFromString(rd.Fields("Uzamceno_Datum").Value & "")
                Else
                    DatumUzamceni = Nothing
                End If
                rd.Close()
                rd = Nothing

            End Get
        End Property

    End Class
End Namespace
