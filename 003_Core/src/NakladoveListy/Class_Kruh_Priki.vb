' UI forwards each call to the object held in Service.cl. The calls are bound late through Object,
' so that object must be assigned before use and must provide matching Add, Open, Delete and List
' members.
Imports System.Data.SqlClient
Imports ADODB

Namespace NakladoveListy
    Public Class UI
        Shared Function Add() As Integer
            Return Service.cl.Add
        End Function
        Shared Function Open(ByVal ID As Integer) As Boolean
            Return Service.cl.Open(ID)
        End Function
        Shared Function Delete(ByVal ID As Integer) As Boolean
            Return Service.cl.Delete(ID)
        End Function
        Shared Function List() As Integer
            Return Service.cl.List
        End Function

        Shared Function List(ByVal IDKontakt As Integer) As Integer
            Return Service.cl.List(IDKontakt)
        End Function

    End Class

    Public Class Service
        Public Shared cl As Object
    End Class
End Namespace
