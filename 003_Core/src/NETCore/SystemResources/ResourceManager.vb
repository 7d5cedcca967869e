' Registered forms get a shared FormClosed handler that unsubscribes itself, disposes the form,
' clears its MDI parent and requests a garbage collection.
Imports System.Windows.Forms

Namespace NETCore.SystemResources
Public Class ResourceManager

    Public Shared Sub RegisterForm(ByVal f As Form)
        AddHandler f.FormClosed, AddressOf FormClosed
    End Sub

    Private Shared Sub FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        RemoveHandler CType(sender, Form).FormClosed, AddressOf FormClosed
        CType(sender, Form).Dispose()
        If CType(sender, Form).MdiParent IsNot Nothing Then
            CType(sender, Form).MdiParent = Nothing
        End If
        ' Only the sender's generation is targeted, and Optimized mode lets the runtime skip the
        ' collection if it judges it not worthwhile.
        GC.Collect(GC.GetGeneration(sender), GCCollectionMode.Optimized)
    End Sub

End Class
End Namespace
