' Forwards add, edit, delete and list calls to the object held in Service.cl and returns its
' results converted to Integer or Boolean.
Namespace Nabidky.Odberatele

Public Class Service

    ''' <summary>
    ''' Late-bound and shared, so it must be assigned before any PCL call; a missing member or a
    ''' Nothing value fails only at call time.
    ''' </summary>
    Public Shared cl As Object

End Class

Public Class PCL

    Public Shared Function Add() As Integer
        Return Service.cl.Add
    End Function

    Public Shared Function Add(ByVal IDKontakt As Integer) As Integer
        Return Service.cl.Add(IDKontakt)
    End Function

    Public Shared Function Edit(ByVal ID As Integer) As Boolean
        Return Service.cl.Edit(ID)
    End Function

    Public Shared Function Delete(ByVal ID As Integer) As Boolean
        Return Service.cl.Delete(ID)
    End Function

    Public Shared Function List() As Integer
        Return Service.cl.List
    End Function

    Public Shared Function List(ByVal IDKontakt As Integer) As Integer
        Return Service.cl.List(IDKontakt)
    End Function

End Class

End Namespace
