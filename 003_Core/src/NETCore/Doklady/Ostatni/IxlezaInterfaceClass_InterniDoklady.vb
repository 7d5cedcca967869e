' InterniDoklad follows the same wrapper pattern. Add and Open forward by late binding to the
' object given to SetNew. Shared members delete a record together with its UCTO_Denik rows, or
' read and write ID_Provereni in DOKLADY with direct SQL.
Imports Core_Interface.Core.NETCore.Doklady.Ostatni

Namespace NETCore.Doklady.Ostatni
Public Module IxlezaInterfaceClass_InterniDoklady
    Public iInterfaceClass_InterniDoklady As Object = Nothing
End Module

Public Class InterniDoklad
    Implements IxlezaInterface_InterniDoklady

#Region "Singleton"
    Public Shared ReadOnly Property GetNew() As InterniDoklad
        Get
            Return New InterniDoklad()
        End Get
    End Property

    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        Core.NETCore.Doklady.Ostatni.iInterfaceClass_InterniDoklady = InterfaceClass
    End Sub

#End Region

    Public Function Add() As Integer Implements IxlezaInterface_InterniDoklady.Add
        Return iInterfaceClass_InterniDoklady.Add()
    End Function

    Public Shadows Sub Open(ByVal ID As Integer) Implements IxlezaInterface_InterniDoklady.Open
        iInterfaceClass_InterniDoklady.Open(ID)
    End Sub

    Public Shared Shadows Function Delete(ByVal ID As Integer) As Boolean
        ' Declared before the Try so that Finally can see it. It is still Nothing if the
        ' constructor throws, and the guard on the Close call covers that case.
        Dim cmd As SqlClient.SqlCommand = Nothing
        Try
            ' Both deletes run in one batch inside a transaction with XACT_ABORT ON. A runtime
            ' error in either statement rolls back the pair, so the DOKLADY row and its UCTO_Denik
            ' rows are removed together or not at all.
            cmd = New SqlClient.SqlCommand(" SET XACT_ABORT ON BEGIN TRAN " & _
                                                 "DELETE DOKLADY" & _
                                                 " WHERE ID=" & ID & _
                                                 " DELETE UCTO_Denik" & _
                                                 " WHERE ID_Doklad=" & ID & _
                                                 " COMMIT ", _
                                                 Database.Connection)
            cmd.ExecuteNonQuery()
            Return True
        Catch
            Return False
        Finally
            If cmd IsNot Nothing Then Database.Close(cmd)
        End Try
    End Function

    Public Shared Property IDApproving(ByVal ID As Integer) As Integer
        Get
            ' NOLOCK lets this read see uncommitted values. A missing row or NULL becomes an empty
            ' string, and Val turns that into 0.
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Provereni FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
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
