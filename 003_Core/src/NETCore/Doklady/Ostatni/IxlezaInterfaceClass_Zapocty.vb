' Zapocet uses the same forwarding wrapper. SetNew stores the late-bound object that Add and Open
' call by name. Shared members delete a record along with its DOKLADY_Zapocty rows, and read or
' write ID_Provereni and read the Datum column in DOKLADY.
Imports Core_Interface.Core.NETCore.Doklady.Ostatni

Namespace NETCore.Doklady.Ostatni
Public Module IxlezaInterfaceClass_Zapocty
    Public iInterfaceClass_Zapocty As Object = Nothing
End Module

Public Class Zapocet
    Implements IxlezaInterface_Zapocty

#Region "Singleton"
    Public Shared ReadOnly Property GetNew() As Zapocet
        Get
            Return New Zapocet()
        End Get
    End Property

    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        Core.NETCore.Doklady.Ostatni.iInterfaceClass_Zapocty = InterfaceClass
    End Sub

#End Region

    Public Function Add() As Integer Implements IxlezaInterface_Zapocty.Add
        Return iInterfaceClass_Zapocty.Add()
    End Function

    Public Shadows Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Zapocty.Open
        iInterfaceClass_Zapocty.Open(ID)
    End Sub

    Public Shared Shadows Function Delete(ByVal ID As Integer) As Boolean
        ' The DOKLADY row is removed before the DOKLADY_Zapocty rows that have ID_Zapocet equal to
        ' this ID. True is returned whenever neither command throws.
        Dim cmd As New SqlClient.SqlCommand("DELETE DOKLADY where ID=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)

        cmd = New SqlClient.SqlCommand("DELETE DOKLADY_Zapocty where ID_Zapocet=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
        Return True
    End Function

    Public Shared Property IDApproving(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Provereni FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim i As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            Return i
        End Get
        Set(ByVal value As Integer)
            ' The value is written exactly as given, so passing 0 stores 0 in ID_Provereni.
            Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY SET ID_Provereni=" & value & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    Public Shared ReadOnly Property DatumVystaveni(ByVal ID As Integer) As Date
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Datum FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            ' Unlike the integer lookups, there is no Val fallback. The scalar is converted
            ' straight to Date, so a missing row yields the default Date value and a NULL Datum
            ' raises a cast error.
            Dim i As Date = cmd.ExecuteScalar
            Database.Close(cmd)
            Return i
        End Get
    End Property
End Class
End Namespace
