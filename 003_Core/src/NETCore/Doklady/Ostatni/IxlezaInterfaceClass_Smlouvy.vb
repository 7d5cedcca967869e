' Smlouva forwards Add, Open and OpenItem by late binding to the object stored with SetNew. Delete
' asks the user for confirmation and then clears the SMLOUVY row and every row keyed to it in
' three other tables. The read-only shared lookups return a single integer ID from DOKLADY or
' SMLOUVY, with 0 when nothing is found.
Imports Core_Interface.Core.NETCore.Doklady.Ostatni

Namespace NETCore.Doklady.Ostatni
Public Module IxlezaInterfaceClass_Smlouvy
    Public iInterfaceClass_Smlouvy As Object = Nothing
End Module

Public Class Smlouva
    Implements IxlezaInterface_Smlouvy

#Region "Singleton"
    Public Shared ReadOnly Property GetNew() As Smlouva
        Get
            Return New Smlouva()
        End Get
    End Property

    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        Core.NETCore.Doklady.Ostatni.iInterfaceClass_Smlouvy = InterfaceClass
    End Sub

#End Region

    Public Function Add() As Integer Implements IxlezaInterface_Smlouvy.Add
        Return iInterfaceClass_Smlouvy.Add()
    End Function

    Public Shadows Sub Open(ByVal ID As Integer) Implements IxlezaInterface_Smlouvy.Open
        iInterfaceClass_Smlouvy.Open(ID)
    End Sub

    Public Sub OpenItem(ByVal ID As Integer) Implements IxlezaInterface_Smlouvy.OpenItem
        iInterfaceClass_Smlouvy.OpenItem(ID)
    End Sub

    Public Shared Shadows Function Delete(ByVal ID As Integer) As Boolean
        ' Unless the user answers Yes to the localized Yes/No prompt, nothing is deleted and False
        ' is returned. The message box blocks the caller until it is answered.
        If MsgBox(Translator.LocalizedStringByKey("<LS:2487#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Deletes run in this order: the SMLOUVY row, then SMLOUVY_Polozky and SMLOUVY_Dodatky
            ' rows by ID_Smlouva, then every DOKLADY row whose ID_Smlouva points at this ID. Each
            ' delete is a separate command.
            Dim cmd As New SqlClient.SqlCommand("DELETE SMLOUVY WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            cmd = New SqlClient.SqlCommand("DELETE SMLOUVY_Polozky WHERE ID_Smlouva=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            cmd = New SqlClient.SqlCommand("DELETE SMLOUVY_Dodatky WHERE ID_Smlouva=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            cmd = New SqlClient.SqlCommand("DELETE DOKLADY WHERE ID_Smlouva=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Property IDApproving(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Provereni FROM DOKLADY with (nolock) WHERE ID=" & ID, Database.Connection)
            ' Val of the concatenated scalar maps both a missing row and a NULL column to 0.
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

    Public Shared ReadOnly Property IDSmlouva(ByVal IDPolozka As Integer) As Integer
        Get
            ' IDPolozka is matched against the DOKLADY ID. The result is the ID_Smlouva stored on
            ' that row, or 0 when there is none.
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Smlouva FROM DOKLADY with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Dim i As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            Return i
        End Get
    End Property

    Public Shared ReadOnly Property IDPartner(ByVal ID As Integer) As Integer
        Get
            ' Here the ID is a SMLOUVY key, not a DOKLADY key. The query returns that row's
            ' ID_Kontakt.
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Kontakt FROM SMLOUVY with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim i As Integer = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            Return i
        End Get
    End Property
End Class
End Namespace
