''' <summary>
''' Form that builds its controls, then calls Nacist on SctlUzivatele1 during construction.
''' </summary>
Public Class frmUsers
    Public Sub New()
        InitializeComponent()
        SctlUzivatele1.Nacist()
    End Sub
End Class
