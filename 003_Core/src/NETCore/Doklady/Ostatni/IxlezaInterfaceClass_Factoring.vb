' Factoring wraps a late-bound object kept in a module field: Add and Open call methods on it by
' name, so SetNew must store that object before either is used. GetNew only returns a fresh
' wrapper, and every wrapper reads the same shared field. Deleting a record and reading or writing
' its approval ID are shared members that send SQL directly to DOKLADY and DOKLADY_Factoring.
Imports Core_Interface.Core.NETCore.Doklady.Ostatni

Namespace NETCore.Doklady.Ostatni
Public Module IxlezaInterfaceClass_Factoring
    ''' <summary>
    ''' Shared by every Factoring instance and stays Nothing until SetNew runs.
    ''' </summary>
    Public iInterfaceClass_Factoring As Object = Nothing
End Module

Public Class Factoring
    Implements IxlezaInterface_Factoring

#Region "Singleton"
    Public Shared ReadOnly Property GetNew() As Factoring
        Get
            Return New Factoring()
        End Get
    End Property

    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        Core.NETCore.Doklady.Ostatni.iInterfaceClass_Factoring = InterfaceClass
    End Sub

#End Region

    Public Function Add() As Integer Implements IxlezaInterface_Factoring.Add
        Return iInterfaceClass_Factoring.Add()
    End Function

    Public Shadows Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Factoring.Open
        iInterfaceClass_Factoring.Open(ID)
    End Sub

    Public Shared Shadows Function Delete(ByVal ID As Integer) As Boolean
        ' The DOKLADY row is removed first, then the DOKLADY_Factoring rows that have ID_Factoring
        ' equal to the same ID. The two commands run separately, and an exception from either
        ' leaves the method before True is returned.
        Dim cmd As New SqlClient.SqlCommand("DELETE DOKLADY where ID=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)

        cmd = New SqlClient.SqlCommand("DELETE DOKLADY_Factoring where ID_Factoring=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
        Return True
    End Function

    Public Shared Property IDApproving(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Provereni FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            ' A missing row or a NULL value concatenates to an empty string, which Val turns into
            ' 0.
            Dim i As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            Return i
        End Get
        Set(ByVal value As Integer)
            Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY SET ID_Provereni=" & value & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
End Class
End Namespace
