' Sets the embedded control's contact ID before calling Nacist, which reads it.
Imports System.Windows.Forms

Public Class Frm_Pohledavky
    Public Sub New(ByVal IDKontakt As Integer)
        Me.InitializeComponent()
        Me.Pohledavky_Prehled1.iIDKontakt = IDKontakt
        Me.Pohledavky_Prehled1.Nacist()
    End Sub
End Class
