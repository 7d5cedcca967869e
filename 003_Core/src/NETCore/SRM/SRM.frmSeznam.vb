' Declares the UI class of the SRM namespace, which holds no members.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinLayout
Imports System.IO.Directory
Namespace NETCore.SRM
Public Class UI

#Region " Predofset "
#End Region
End Class
End Namespace
