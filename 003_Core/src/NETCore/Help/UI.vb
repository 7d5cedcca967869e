Namespace NETCore.Help
Public Class UI
  ''' <summary> Nacte formular Info
  ''' </summary>
  Public Shared Sub ShowAbout()
    Dim F As New FrmAbout
    ' Show is modeless, and each call opens another window.
    F.Show()
  End Sub
End Class
End Namespace
