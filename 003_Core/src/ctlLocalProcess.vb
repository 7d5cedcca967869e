' Shows one LocalProcess as a row with its name, a state line, a coloured level badge and a cancel
' button. The cancel button is visible only when the process allows cancelling. The constructor
' fills the labels once from the process. After that, the process's events rewrite the state text
' as the process starts, reports progress, ends or is being cancelled. Clicking cancel forwards to
' the process, and the pending-cancel event then disables the button.
Imports Core.NETCore.ThreadProcessing
Public Class ctlLocalProcess
    Public Sub New(p As LocalProcess)

        ' Tato metoda je vyžadována návrhářem.
        InitializeComponent()

        ' Přidejte libovolný kód inicializace po volání metody InitializeComponent().
        iProc = p
        lblName.Text = p.Name
        lblState.Text = "Probíhá..."


        If p.AllowCancel Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
        End If


        ' The label shows the enum's underlying integer rather than its name. A level not matched
        ' by any case below keeps the label's default colour.
        lblLevel.Text = "LEVEL " & CInt(p.ExpensiveLevel)

        Select Case p.ExpensiveLevel
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.low
                lblLevel.Appearance.ForeColor = Color.DarkSeaGreen
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.mid
                lblLevel.Appearance.ForeColor = Color.SteelBlue
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.high
                lblLevel.Appearance.ForeColor = Color.Orange
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.veryhigh
                lblLevel.Appearance.ForeColor = Color.DarkOrange
            Case NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels.critical
                lblLevel.Appearance.ForeColor = Color.Crimson
        End Select

    End Sub

#Region "BACKGROUND WORKER"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whichever process the constructor
    ''' assigns here.
    ''' </summary>
    Private WithEvents iProc As LocalProcess

    Private Sub bgLoader_AsyncOperationBegin() Handles iProc.AsyncOperationBegin
        lblState.Text = "Probíhá zpracování požadavku..."
    End Sub

    Private Sub bgLoader_AsyncOperationEnd() Handles iProc.AsyncOperationEnd
        lblState.Text = "Zpracování požadavku dokončeno..."
    End Sub

    Private Sub bgLoader_CancelationFinished() Handles iProc.CancelationFinished
        lblState.Text = "Stornování požadavku dokončeno..."
    End Sub

    Private Sub bgLoader_CancelationPendig() Handles iProc.CancelationPendig
        lblState.Text = "Stornování požadavku..."
        btnCancel.Enabled = False
    End Sub

    Private Sub bgLoader_ReportProgress(e As System.ComponentModel.ProgressChangedEventArgs) Handles iProc.ReportProgress
        ' Only 1 to 99 change the text. A report of 0 or 100 leaves the previous message until a
        ' begin or end event replaces it.
        If e.ProgressPercentage > 0 And e.ProgressPercentage < 100 Then
            lblState.Text = "Zpracování požadavku..." & "(" & e.ProgressPercentage & "%)"

        End If
    End Sub
#End Region


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' This only asks the process to stop. The button is disabled later, when the process
        ' raises CancelationPendig.
        iProc.Cancel()
    End Sub
End Class
