Namespace Setting.ActiveXControls
Partial Public Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The group boxes and labels are Private, so only this class can reach them. The Friend fields
    ''' can be read and set from elsewhere in the assembly, so renaming or removing one of those can
    ''' break callers outside this file.
    ''' </summary>
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents Label85 As System.Windows.Forms.Label
    Private WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Private WithEvents Label96 As System.Windows.Forms.Label
    Private WithEvents Label97 As System.Windows.Forms.Label
    Private WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Private WithEvents Label120 As System.Windows.Forms.Label
    Private WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Private WithEvents Label128 As System.Windows.Forms.Label
    Private WithEvents Label129 As System.Windows.Forms.Label

#End Region

End Class
End Namespace
