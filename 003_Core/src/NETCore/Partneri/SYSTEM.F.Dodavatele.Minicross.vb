' Maps supplier barcodes and supplier codes to products through the cross-reference table
' SYSTEM_Kontakty_Cross. Every lookup runs in two passes: first only rows with IS_True=1, then, if
' nothing matched, the same query without that flag, and the first row returned wins. Barcode
' searches are substring matches limited to one supplier, while supplier-code searches compare the
' whole Cizi_Kod value. Results are product IDs with -1 for no match, or MyCC records whose empty
' state carries -1 and False.
Imports System.Windows.Forms
Imports Core.NETCore.UserInterface.UI
Namespace NETCore.Partneri
Public Class Minicross

    ''' <summary>
    ''' All queries go through this connection, set once by the constructor. DefaultInstance binds
    ''' the current session's connection and CustomInstance a given one, each creating a new object.
    ''' </summary>
    Private ADO As ADODB.Connection = Nothing

    Sub New(ByVal AdoCn As ADODB.Connection)
        ADO = AdoCn
    End Sub

    Public Shared ReadOnly Property DefaultInstance() As Minicross
        Get
            Return New Minicross(Core.CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Minicross
        Get
            Return New Minicross(AdoCn)
        End Get
    End Property
    ''' <summary>
    ''' Ziskej ID produktu podle BarKodu - hleda shodu
    ''' </summary>
    ''' <param name="BarCode"></param>
    ''' <param name="IDSupplier"></param>
    ''' <returns>cislo produktu, pokud nenajde,vraci -1</returns>
    ''' <remarks></remarks>
    Public Function GetIDProduktByBarCode(ByVal BarCode As String, ByVal IDSupplier As Integer) As Integer
        ' Returns the ID_Produkt of the first matching row. It returns -1 when there is no match
        ' or when the code is shorter than three characters.
        Try

            If Len(BarCode) < 3 Then Return -1
            Dim Rs As New ADODB.Recordset
            '1)dle codu
            Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE BarCode Like '%" & Replace(BarCode, "'", "''") & "%' AND IS_True=1  AND ID_Kontakt=" & IDSupplier, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                GetIDProduktByBarCode = Val(Rs.Fields("ID_Produkt").Value & "")
                Rs.Close()
                Rs = Nothing
                Exit Function
            Else
                Rs.Close()
            End If

            ' Second pass: the same search ignoring the IS_True flag, reached only when no flagged
            ' row matched.
            Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE BarCode Like '%" & Replace(BarCode, "'", "''") & "%' AND ID_Kontakt=" & IDSupplier, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                GetIDProduktByBarCode = Val(Rs.Fields("ID_Produkt").Value & "")
            Else
                GetIDProduktByBarCode = -1
            End If

            Rs.Close()
            Rs = Nothing
        Catch
            ' If RaiseErr returns, the function yields what was last assigned. That is 0, not -1,
            ' when the error came before any assignment.
            RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Function
    ''' <summary>
    ''' Unlike the barcode lookup, this one has no length check and no supplier filter, so a code
    ''' shared by several suppliers resolves to whichever row comes first. No wildcards are added,
    ''' so the whole Cizi_Kod must match unless the input itself contains % or _.
    ''' </summary>
    Public Function GetIDProduktBySupplierCode(ByVal BarCode As String) As Integer
        Try
            Dim Rs As New ADODB.Recordset
            '1)dle codu
            Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE Cizi_Kod Like '" & Replace(BarCode, "'", "''") & "' AND IS_True=1 ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                GetIDProduktBySupplierCode = Val(Rs.Fields("ID_Produkt").Value & "")
                Rs.Close()
                Rs = Nothing
                Exit Function
            Else
                Rs.Close()
            End If

            ' Fallback over all suppliers, accepting rows whatever their Is_True value.
            Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE Cizi_Kod Like '" & Replace(BarCode, "'", "''") & "'", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                GetIDProduktBySupplierCode = Val(Rs.Fields("ID_Produkt").Value & "")
            Else
                GetIDProduktBySupplierCode = -1
            End If

            Rs.Close()
            Rs = Nothing
        Catch
            RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Function


    ''' <summary>
    ''' Result of the detail lookups. Supplier code, supplier name and barcode are trimmed from the
    ''' row, IDSkupina is filled from ID_Produkt, and IsTrue comes from the Is_True column.
    ''' </summary>
    Structure MyCC
        Dim CiziKod As String
        Dim CiziNazev As String
        Dim BarCode As String
        Dim IsTrue As Boolean
        Dim IDSkupina As Integer
    End Structure


    ''' <summary>
    ''' The empty result is set before the Try. The short-code exit, a miss and an error before any
    ''' field is read therefore all return empty strings, -1 and False.
    ''' </summary>
    Public Function GetSupplierCodeByBarCode(ByVal BarCode As String, ByVal IDSupplier As Integer) As MyCC

        GetSupplierCodeByBarCode.CiziKod = ""
        GetSupplierCodeByBarCode.CiziNazev = ""
        GetSupplierCodeByBarCode.BarCode = ""
        GetSupplierCodeByBarCode.IDSkupina = -1
        GetSupplierCodeByBarCode.IsTrue = False

        Try

            ' Codes under three characters are refused before any query, as in
            ' GetIDProduktByBarCode.
            If Len(BarCode) < 3 Then
                GetSupplierCodeByBarCode.CiziKod = ""
                GetSupplierCodeByBarCode.CiziNazev = ""
                GetSupplierCodeByBarCode.BarCode = ""
                GetSupplierCodeByBarCode.IDSkupina = -1
                GetSupplierCodeByBarCode.IsTrue = False

                Exit Function
            End If
            Dim Rs As New ADODB.Recordset
            '1)dle codu
            Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE BarCode Like '%" & Replace(BarCode, "'", "''") & "%' AND IS_True=1  AND ID_Kontakt=" & IDSupplier, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                GetSupplierCodeByBarCode.CiziKod = Trim(Rs.Fields("Cizi_Kod").Value & "")
                GetSupplierCodeByBarCode.CiziNazev = Trim(Rs.Fields("Cizi_Nazev").Value & "")
                GetSupplierCodeByBarCode.BarCode = Trim(Rs.Fields("BarCode").Value & "")
                GetSupplierCodeByBarCode.IDSkupina = Val(Rs.Fields("ID_Produkt").Value & "")

                ' Val of the column is compared with 1, and NULL or text gives 0 and so False. In
                ' this first pass the filter already requires IS_True=1.
                If Val(Rs.Fields("Is_True").Value & "") = 1 Then
                    GetSupplierCodeByBarCode.IsTrue = True
                Else
                    GetSupplierCodeByBarCode.IsTrue = False
                End If
            Else
                Rs.Close()
                ' Fallback without the flag. Here IsTrue can come out False, which tells the
                ' caller the match came from an unflagged row.
                Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE BarCode Like '%" & Replace(BarCode, "'", "''") & "%'  AND ID_Kontakt=" & IDSupplier, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.EOF = False Then
                    GetSupplierCodeByBarCode.CiziKod = Trim(Rs.Fields("Cizi_Kod").Value & "")
                    GetSupplierCodeByBarCode.CiziNazev = Trim(Rs.Fields("Cizi_Nazev").Value & "")
                    GetSupplierCodeByBarCode.BarCode = Trim(Rs.Fields("BarCode").Value & "")
                    GetSupplierCodeByBarCode.IDSkupina = Val(Rs.Fields("ID_Produkt").Value & "")
                    If Val(Rs.Fields("Is_True").Value & "") = 1 Then
                        GetSupplierCodeByBarCode.IsTrue = True
                    Else
                        GetSupplierCodeByBarCode.IsTrue = False
                    End If
                Else
                    GetSupplierCodeByBarCode.CiziKod = ""
                    GetSupplierCodeByBarCode.CiziNazev = ""
                    GetSupplierCodeByBarCode.BarCode = ""
                    GetSupplierCodeByBarCode.IDSkupina = -1
                    GetSupplierCodeByBarCode.IsTrue = False
                End If
            End If
            ' One close covers both passes, since the first recordset is closed and reopened
            ' before the fallback.
            Rs.Close()
            Rs = Nothing
        Catch
            RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try

    End Function

    ''' <summary>
    ''' Same two-pass lookup and empty result as GetSupplierCodeByBarCode, but it matches the whole
    ''' Cizi_Kod of one supplier instead of a barcode substring.
    ''' </summary>
    Public Function GetSupplierCodeDetailsBySupplierCode(ByVal SupplierCode As String, ByVal IDSupplier As Integer) As MyCC

        GetSupplierCodeDetailsBySupplierCode.CiziKod = ""
        GetSupplierCodeDetailsBySupplierCode.CiziNazev = ""
        GetSupplierCodeDetailsBySupplierCode.BarCode = ""
        GetSupplierCodeDetailsBySupplierCode.IDSkupina = -1
        GetSupplierCodeDetailsBySupplierCode.IsTrue = False

        Try

            If Len(SupplierCode) < 3 Then
                GetSupplierCodeDetailsBySupplierCode.CiziKod = ""
                GetSupplierCodeDetailsBySupplierCode.CiziNazev = ""
                GetSupplierCodeDetailsBySupplierCode.BarCode = ""
                GetSupplierCodeDetailsBySupplierCode.IDSkupina = -1
                GetSupplierCodeDetailsBySupplierCode.IsTrue = False
                Exit Function
            End If
            Dim Rs As New ADODB.Recordset
            '1)dle codu
            Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE Cizi_Kod Like '" & Replace(SupplierCode, "'", "''") & "' AND IS_True=1  AND ID_Kontakt=" & IDSupplier, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                GetSupplierCodeDetailsBySupplierCode.CiziKod = Trim(Rs.Fields("Cizi_Kod").Value & "")
                GetSupplierCodeDetailsBySupplierCode.CiziNazev = Trim(Rs.Fields("Cizi_Nazev").Value & "")
                GetSupplierCodeDetailsBySupplierCode.BarCode = Trim(Rs.Fields("BarCode").Value & "")
                GetSupplierCodeDetailsBySupplierCode.IDSkupina = Val(Rs.Fields("ID_Produkt").Value & "")
                If Val(Rs.Fields("Is_True").Value & "") = 1 Then
                    GetSupplierCodeDetailsBySupplierCode.IsTrue = True
                Else
                    GetSupplierCodeDetailsBySupplierCode.IsTrue = False
                End If
            Else
                Rs.Close()
                ' Second pass for the same supplier, accepting rows whatever their Is_True value.
                Rs.Open("SELECT * FROM SYSTEM_Kontakty_Cross WHERE Cizi_Kod Like '" & Replace(SupplierCode, "'", "''") & "'  AND ID_Kontakt=" & IDSupplier, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.EOF = False Then
                    GetSupplierCodeDetailsBySupplierCode.CiziKod = Trim(Rs.Fields("Cizi_Kod").Value & "")
                    GetSupplierCodeDetailsBySupplierCode.CiziNazev = Trim(Rs.Fields("Cizi_Nazev").Value & "")
                    GetSupplierCodeDetailsBySupplierCode.BarCode = Trim(Rs.Fields("BarCode").Value & "")
                    GetSupplierCodeDetailsBySupplierCode.IDSkupina = Val(Rs.Fields("ID_Produkt").Value & "")
                    If Val(Rs.Fields("Is_True").Value & "") = 1 Then
                        GetSupplierCodeDetailsBySupplierCode.IsTrue = True
                    Else
                        GetSupplierCodeDetailsBySupplierCode.IsTrue = False
                    End If
                Else
                    GetSupplierCodeDetailsBySupplierCode.CiziKod = ""
                    GetSupplierCodeDetailsBySupplierCode.CiziNazev = ""
                    GetSupplierCodeDetailsBySupplierCode.BarCode = ""
                    GetSupplierCodeDetailsBySupplierCode.IDSkupina = -1
                    GetSupplierCodeDetailsBySupplierCode.IsTrue = False
                End If
            End If
            Rs.Close()
            Rs = Nothing
        Catch
            ' If RaiseErr returns after a failure, any fields already copied from the row stay in
            ' the result.
            RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try

    End Function

End Class
End Namespace
