' Reads and writes two warehouse-label settings: a label layout id and a flag for printing a
' single label. They are kept per product in SKLAD_Produkty, or as global defaults in
' Z_SYSTEM_GLOBAL_SETTING. Both shared properties exchange the pair through the
' NastaveniSkladovyStitek structure and run their queries on CurrentConnection.mdCurrent.ADO.
' Getters open a recordset, convert columns with Val and close it. Setters issue one UPDATE for
' the id and a separate one for the flag, stored as 1 or 0.
Namespace NETCore.Produkty
Public Class Print
    ''' <summary>
    ''' Both properties exchange this pair, and an IDLabel of -1 marks that no layout is set.
    ''' </summary>
    Structure NastaveniSkladovyStitek
        Dim IDLabel As Integer
        Dim Tisknout1ksStitku As Boolean
    End Structure
    Public Shared Property GetNastaveniSkladovyStitek(ByVal IDProdukt As Integer) As NastaveniSkladovyStitek
        Get
            ' Since ret is a structure, Nothing gives it default values, so a product id with no
            ' matching row returns IDLabel 0 and False, not -1.
            Dim ret As NastaveniSkladovyStitek = Nothing
            Dim RsTMP As New ADODB.Recordset
            RsTMP.Open("SELECT * from SKLAD_Produkty where ID=" & IDProdukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If RsTMP.EOF = False Then
                ' Appending "" turns a database null into an empty string that Val reads as 0, so
                ' a null, zero or negative ID_Label gives -1, while a stored 7 gives 7.
                If Val(RsTMP("ID_Label").Value & "") > 0 Then
                    ret.IDLabel = Val(RsTMP("ID_Label").Value & "")
                Else
                    ret.IDLabel = -1
                End If
                ' Only a stored value of exactly 1 sets the flag; 0, 2 or null leave it False.
                If Val(RsTMP("Tisk1ksSkladovehoStitku").Value & "") = 1 Then
                    ret.Tisknout1ksStitku = True
                Else
                    ret.Tisknout1ksStitku = False
                End If
            End If
            RsTMP.Close()
            RsTMP = Nothing
            Return ret
        End Get
        Set(ByVal value As NastaveniSkladovyStitek)
            'SKLAD_Produkty (ID_Label,Tisk1ksSkladovehoStitku)
            Dim RsTMP As New ADODB.Recordset
            ' The id and the flag are written by separate statements, so if the second one raises
            ' an error the new id stays stored.
            RsTMP.Open("UPDATE SKLAD_Produkty SET ID_LABEL=" & value.IDLabel & " WHERE ID=" & IDProdukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If value.Tisknout1ksStitku = True Then
                RsTMP.Open("UPDATE SKLAD_Produkty SET Tisk1ksSkladovehoStitku=1 WHERE ID=" & IDProdukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                RsTMP.Open("UPDATE SKLAD_Produkty SET Tisk1ksSkladovehoStitku=0 WHERE ID=" & IDProdukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If

        End Set
    End Property
    Public Shared Property GetDefaultNastaveniSkladovyStitek() As NastaveniSkladovyStitek
        Get
            Dim RsTMP As New ADODB.Recordset
            Dim ret As New NastaveniSkladovyStitek
            ' Starting at -1 means a missing layout setting row yields -1, matching the
            ' per-product "no layout" value.
            ret.IDLabel = -1
            RsTMP.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID=19900121", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If RsTMP.EOF = False Then
                ret.IDLabel = Val(RsTMP("SET_VALUE").Value)
            End If
            RsTMP.Close()
            RsTMP.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING where SET_ID=19900124", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If RsTMP.EOF = False Then
                ' The same rule as for products applies here: only 1 means True.
                If Val(RsTMP("SET_VALUE").Value & "") = 1 Then
                    ret.Tisknout1ksStitku = True
                Else
                    ret.Tisknout1ksStitku = False
                End If
                RsTMP.Close()
                Return ret
            Else
                ' When the flag row is missing, the caller gets the layout id read above and False.
                RsTMP.Close()
                Return ret
            End If
        End Get
        Set(ByVal value As NastaveniSkladovyStitek)
            Dim RsTMP As New ADODB.Recordset
            ' UPDATE changes only setting rows that already exist, so if a SET_ID row is absent
            ' nothing is stored and the getter keeps returning its defaults.
            RsTMP.Open("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & value.IDLabel & " WHERE SET_ID=19900121", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If value.Tisknout1ksStitku = True Then
                RsTMP.Open("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=1 WHERE SET_ID=19900124", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                RsTMP.Open("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=0 WHERE SET_ID=19900124", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
        End Set
    End Property
End Class
End Namespace
