' Reads and writes the print settings of one carrier row in DOPRAVA_CIS_SeznamDoprav, picked by
' the ID passed as the property argument. Each get or set opens its own recordset on the
' connection held by the instance, so nothing is cached and every access is a separate database
' round trip. Instances come from DefaultInstance, which wraps the connection from
' Core.CurrentConnection.mdCurrent, or from CustomInstance for a caller-supplied connection. When
' no row matches, getters return -1 for form IDs or False for flags, and setters send an UPDATE
' that changes no rows.
Namespace Doprava
Public Class Setting
    ''' <summary>
    ''' The connection every query runs on. It is set only by the constructor and is never opened or
    ''' closed in this class.
    ''' </summary>
    Dim ADO As ADODB.Connection = Nothing

    Public Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub

    ''' <summary>
    ''' A new object is built on each access, so it holds whatever connection object is current at
    ''' the moment of the call.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As Core.Doprava.Setting
        Get
            Return New Core.Doprava.Setting(Core.CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Core.Doprava.Setting
        Get
            Return New Core.Doprava.Setting(AdoCn)
        End Get
    End Property

    ''' <summary>
    ''' This is the default property, so Setting.DefaultInstance(5) reads Tiskopis_ID of row 5
    ''' without naming the property.
    ''' </summary>
    Default Property IDTiskopis(ByVal IDDoprava As Integer) As Integer
        ' Tiskopis pro tisk balíku
        Get
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            ' Cursor type 2 is adOpenDynamic and lock type 3 is adLockOptimistic. The getter only
            ' reads the first row.
            RS.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & IDDoprava, ADO, 2, 3)


            If RS.EOF = False Then
                ' Appending "" turns a Null field into "", and Val("") is 0. A Null form ID
                ' therefore reads as 0, which differs from the -1 returned for a missing row.
                IDTiskopis = Val(RS.Fields("Tiskopis_ID").Value & "")
            Else
                IDTiskopis = -1
            End If
            RS.Close()
            RS = Nothing
        End Get
        Set(value As Integer)
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            ' Recordset.Open executes the UPDATE and returns no rows, so the recordset is only
            ' released, not closed.
            RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tiskopis_ID=" & value & " WHERE ID=" & IDDoprava, ADO, 2, 3)
            RS = Nothing
        End Set
    End Property


    Property IDTiskopisSlozenka(ByVal IDDoprava As Integer) As Integer
        ' Tiskopis pro tisk složenky
        Get
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & IDDoprava, ADO, 2, 3)


            If RS.EOF = False Then
                ' As in IDTiskopis, a Null Tiskopis_ID_Slozenka reads as 0.
                IDTiskopisSlozenka = Val(RS.Fields("Tiskopis_ID_Slozenka").Value & "")
            Else
                IDTiskopisSlozenka = -1
            End If
            RS.Close()
            RS = Nothing
        End Get
        Set(value As Integer)
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tiskopis_ID_Slozenka=" & value & " WHERE ID=" & IDDoprava, ADO, 2, 3)
            RS = Nothing
        End Set
    End Property

    Property IDTiskopisStitek(ByVal IDDoprava As Integer) As Integer
        ' Tiskopis pro tisk samolepicich stitku
        Get
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & IDDoprava, ADO, 2, 3)


            If RS.EOF = False Then
                ' As in IDTiskopis, a Null Tiskopis_ID_Stitek reads as 0.
                IDTiskopisStitek = Val(RS.Fields("Tiskopis_ID_Stitek").Value & "")
            Else
                IDTiskopisStitek = -1
            End If
            RS.Close()
            RS = Nothing
        End Get
        Set(value As Integer)
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tiskopis_ID_Stitek=" & value & " WHERE ID=" & IDDoprava, ADO, 2, 3)
            RS = Nothing
        End Set
    End Property

    Property TisknoutSlozenku(ByVal IDDoprava As Integer) As Boolean
        Get
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & IDDoprava, ADO, 2, 3)

            If RS.EOF = False Then
                ' Only a stored value of exactly 1 counts as on. For example, 2, 0 or Null all
                ' read as False.
                If Val(RS.Fields("Tisknout_Slozenku").Value & "") = 1 Then
                    TisknoutSlozenku = True
                Else
                    TisknoutSlozenku = False
                End If
            Else
                TisknoutSlozenku = False
            End If
            RS.Close()
            RS = Nothing
        End Get
        Set(Value As Boolean)
            Dim boolOn As Boolean = True
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            If Value = False Then
                RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tisknout_Slozenku=0 WHERE ID=" & IDDoprava, ADO, 2, 3)
            ElseIf Value = boolOn Then
                RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tisknout_Slozenku=1 WHERE ID=" & IDDoprava, ADO, 2, 3)
            End If

            RS = Nothing
        End Set
    End Property

    Property TisknoutStitek(ByVal IDDoprava As Integer) As Boolean
        Get
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            RS.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & IDDoprava, ADO, 2, 3)

            If RS.EOF = False Then
                ' As in TisknoutSlozenku, only a stored 1 reads as True.
                If Val(RS.Fields("Tisknout_Stitek").Value & "") = 1 Then
                    TisknoutStitek = True
                Else
                    TisknoutStitek = False
                End If
            Else
                TisknoutStitek = False
            End If
            RS.Close()
            RS = Nothing
        End Get
        Set(Value As Boolean)
            Dim boolOn As Boolean = True
            Dim RS As ADODB.Recordset = New ADODB.Recordset
            If Value = False Then
                RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tisknout_Stitek=0 WHERE ID=" & IDDoprava, ADO, 2, 3)
            ElseIf Value = boolOn Then
                RS.Open("UPDATE DOPRAVA_CIS_SeznamDoprav SET Tisknout_Stitek=1 WHERE ID=" & IDDoprava, ADO, 2, 3)
            End If
            RS = Nothing
        End Set
    End Property

    ReadOnly Property GetEANStaticByBarCode(ByVal IDDoprava As Integer) As Boolean
        Get
            Try
                Dim RS As ADODB.Recordset = New ADODB.Recordset
                ' Lock type 1 is adLockReadOnly, because this property has no setter.
                RS.Open("SELECT * FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & IDDoprava, ADO, 2, 1)

                If RS.EOF = False Then
                    If Val(RS.Fields("UseBarCode").Value & "") = 1 Then
                        GetEANStaticByBarCode = True
                    Else
                        GetEANStaticByBarCode = False
                    End If
                Else
                    GetEANStaticByBarCode = False
                End If
                RS.Close()
                RS = Nothing
            Catch
                ' Errors go to RaiseErr instead of propagating from this getter. If RaiseErr
                ' returns, the property yields whatever was assigned before the failure, which is
                ' False if nothing was assigned.
                Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
            End Try
        End Get
    End Property

End Class
End Namespace
