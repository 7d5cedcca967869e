' Reads and writes two columns of one SKLAD_Produkty row, chosen by the IDPodprodukt argument,
' through shared properties that take that argument. Each getter and setter opens its own ADODB
' recordset on CurrentConnection.mdCurrent.ADO and closes it before returning. AST_Zaloha is
' stored as the number 1 or 0 behind the Boolean UctovatZalohu, and AST_Zaloha_Castka is stored
' behind the Double VyseZalohy.
Namespace ASTZalohy
Public Class ASTProdukt
    Public Shared Property UctovatZalohu(ByVal IDPodprodukt As Integer) As Boolean
        Get
            Dim ado As New ADODB.Recordset
            ado.Open("SELECT * from SKLAD_Produkty where ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If ado.EOF = False Then
                ' Only a stored 1 reads as True. A 0, any other number, a null field (which
                ' becomes an empty string and so 0 under Val) and a missing row all read as False.
                If Val(ado.Fields("AST_Zaloha").Value & "") = 1 Then
                    UctovatZalohu = True
                Else
                    UctovatZalohu = False
                End If
            Else
                UctovatZalohu = False
            End If
            ado.Close()

            ado = Nothing
        End Get
        Set(ByVal Value As Boolean)
            Dim ado As New ADODB.Recordset
            ado.Open("SELECT * from SKLAD_Produkty where ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' When no row has the ID, the setter writes nothing and raises no error.
            If ado.EOF = False Then
                If Value = True Then
                    ado.Fields("AST_Zaloha").Value = 1
                Else
                    ado.Fields("AST_Zaloha").Value = 0
                End If
                ado.Update()
            End If

            ado.Close()

            ado = Nothing
        End Set
    End Property

    Public Shared Property VyseZalohy(ByVal IDPodprodukt As Integer) As Double
        Get
            Dim ado As New ADODB.Recordset
            ado.Open("SELECT * from SKLAD_Produkty where ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If ado.EOF = False Then
                ' Appending an empty string means a null amount reaches cSysnum as empty text
                ' rather than as DBNull.
                VyseZalohy = NETCore.Database.cSysnum(ado.Fields("AST_Zaloha_Castka").Value & "")
            Else
                VyseZalohy = 0
            End If

            ado.Close()

            ado = Nothing
        End Get
        Set(ByVal Value As Double)
            Dim ado As New ADODB.Recordset
            ado.Open("SELECT * from SKLAD_Produkty where ID=" & IDPodprodukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If ado.EOF = False Then
                ado.Fields("AST_Zaloha_Castka").Value = Value
                ado.Update()
            End If

            ado.Close()

            ado = Nothing
        End Set
    End Property

End Class
End Namespace
