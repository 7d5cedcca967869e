Imports Core.NETCore.InventuraSkladu

Namespace NETCore.InventuraSkladu
Public Class Inventura : Implements IxlezaInterface_Inventura

    ''' <summary>
    ''' Each read builds a new instance. Inventura keeps no instance state, so every instance
    ''' forwards to the same shared object in IxlezaInterfaceClass_Inventura.
    ''' </summary>
    Public Shared ReadOnly Property GetNew() As Inventura
        Get
            Return New Inventura
        End Get
    End Property
    ''' <summary>
    ''' Stores the untyped object that Add and Open call late-bound. It must run before either of
    ''' them, or they call on Nothing and throw.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass)
        iInterfaceClassInventura = InterfaceClass
    End Sub
    ''' <summary>
    ''' Passes the call through to whatever object SetNew stored, resolved at run time.
    ''' </summary>
    Public Sub Add() Implements IxlezaInterface_Inventura.Add
        iInterfaceClassInventura.Add()
    End Sub
    ''' <summary>
    ''' Passes ID unchanged to the stored object's Open, resolved late-bound at run time.
    ''' </summary>
    Public Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Inventura.Open
        iInterfaceClassInventura.Open(ID)
    End Sub

    ''' <summary>
    ''' Delete works only when the current user is a supervisor. It clears the five INVENTURA_ child
    ''' tables matched on ID_Inventura first, and the INVENTURA header row matched on ID last. Each
    ''' statement runs on its own, so an error partway through leaves the earlier deletions in
    ''' place. In that case it shows Err.Description and returns False.
    ''' </summary>
    Public Shared Function Delete(ByVal ID As Integer) As Boolean
        Try
            If (CurrentConnection.mdCurrent.User.IsSupervisor) Then
                ' One RecordsetClass instance is reused to send all six DELETE statements over the
                ' current ADO connection.
                Dim rec = New ADODB.RecordsetClass
                rec.Open("DELETE " & "INVENTURA_Polozky WHERE ID_Inventura=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rec.Open("DELETE " & "INVENTURA_PrijemVydej WHERE ID_Inventura=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rec.Open("DELETE " & "INVENTURA_Sklad WHERE ID_Inventura=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rec.Open("DELETE " & "INVENTURA_SkladAC WHERE ID_Inventura=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rec.Open("DELETE " & "INVENTURA_Zapis WHERE ID_Inventura=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' The header row is deleted after its child rows, keyed on ID instead of
                ' ID_Inventura.
                rec.Open("DELETE " & "INVENTURA WHERE ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rec = Nothing
                Return True
            Else
                ' Non-supervisors get a localized message, and nothing is deleted.
                MsgBox(Translator.LocalizedStringByKey("<LS:2590#>"), vbInformation)
                Return False
            End If
        Catch
            MsgBox(Err.Description)
            Return False
        End Try
    End Function

    Public Shared Function DeleteConcept(ByVal ID As Integer) As Boolean

    End Function

End Class
End Namespace
