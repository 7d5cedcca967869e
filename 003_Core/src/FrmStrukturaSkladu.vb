' Constructing the form sets up its designer controls and then immediately calls Nacist on
' Sklad_Struktura1.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule.UI.UltraCalendarCombo
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabbedMdi
Public Class FrmStrukturaSkladu


    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, which sets up the form's designer controls.
        Sklad_Struktura1.Nacist()
    End Sub
End Class
