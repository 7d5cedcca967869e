' The example's main window: the part a program hands to Core (MainForm.SetNew) so that Core's screens
' can show their progress, add windows and ask for modules. It offers what the example is for: the
' settings tree (003 Setting.UI), the personal settings of the logged-in user and the password change.
Public Class MainWindow
    Inherits Form
    Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm

    Private WithEvents btnNastaveni As New Button With {.Text = "Nastavení systému", .Width = 220, .Height = 32}
    Private WithEvents btnOsobni As New Button With {.Text = "Osobní nastavení", .Width = 220, .Height = 32}
    Private WithEvents btnHeslo As New Button With {.Text = "Změna hesla", .Width = 220, .Height = 32}
    Private WithEvents btnKonec As New Button With {.Text = "Konec", .Width = 220, .Height = 32}
    ''' <summary>
    ''' Both sit at the bottom of the window; the bar stays hidden until RaiseProgress gets a Max
    ''' above zero with a Val below it.
    ''' </summary>
    Private prgMain As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 14, .Visible = False}
    Private lblStatus As New Label With {.Dock = DockStyle.Bottom, .Height = 20}
    ''' <summary>
    ''' Never added to this form's Controls; GetMenuTree hands this same instance to Core on every
    ''' call.
    ''' </summary>
    Private iMenu As New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    ''' <summary>
    ''' Set by CancelCurrentOperation, cleared when a cancellable operation reports Val = 0, and
    ''' passed back to Core through the Canceled argument.
    ''' </summary>
    Private iCancelRequested As Boolean = False

    Public Sub New()
        ' Reads the logged-in user, so the window can only be built after mdCurrent.User is set;
        ' with no user this line throws.
        Text = "IxleZa – příklad knihoven (" & Core.CurrentConnection.mdCurrent.User.UserName & ")"
        Width = 300 : Height = 260
        StartPosition = FormStartPosition.CenterScreen
        Dim pn As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(30, 12, 0, 0)}
        pn.Controls.AddRange(New Control() {btnNastaveni, btnOsobni, btnHeslo, btnKonec})
        Controls.Add(pn)
        ' Added after the fill panel, so they are docked first: the progress bar takes the very
        ' bottom, the label sits above it and the panel fills the rest.
        Controls.Add(lblStatus)
        Controls.Add(prgMain)
    End Sub

    Private Sub btnNastaveni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNastaveni.Click
        Core.Setting.UI.ShowSettingInterface()
    End Sub

    Private Sub btnOsobni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOsobni.Click
        Core.Uzivatele.PersonalSetting.UI.ShowPersonalSetting()
    End Sub

    Private Sub btnHeslo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHeslo.Click
        Core.MdCore.df.UZIVATELE_ZmenaHesel()
    End Sub

    Private Sub btnKonec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKonec.Click
        ' This is the form Program.Main passes to Application.Run, so closing it ends the program.
        Close()
    End Sub

#Region "IxlezaInterface_MainForm"

    Public Sub AddForm(ByVal f As Form) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.AddForm
        ' Shows the form modeless, as its own top-level window, and brings it to the front.
        f.Show()
        f.Activate()
    End Sub

    Public Sub SetCursor(ByVal c As Cursor) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.SetCursor
        Cursor = c
    End Sub

    ''' <summary>Core calls it without arguments when its operation has ended: the bar goes away.</summary>
    Public Sub RaiseProgress() Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.RaiseProgress
        ' Max = 0 takes the hiding branch of the three-argument overload.
        RaiseProgress(0, 0, "")
    End Sub

    Public Sub RaiseProgress(ByVal level As Core.NETCore.UserInterface.ProgressLevel) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.RaiseProgress
        ' The level is not used: the call hides the bar and clears the text, as the overload
        ' without arguments does.
        RaiseProgress()
    End Sub

    Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String, ByRef Canceled As Boolean, ByVal AllowCancel As Boolean) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.RaiseProgress
        ' Val = 0 marks the start of an operation, so a cancel asked for during an earlier one
        ' does not stop this one.
        If Val = 0 Then iCancelRequested = False
        RaiseProgress(Max, Val, Text)
        ' Read after the call below, so a cancel clicked while DoEvents pumped messages there
        ' reaches Core in this same call.
        Canceled = iCancelRequested
    End Sub

    ''' <summary>Val &gt;= Max (or no Max) ends the operation and hides the bar.</summary>
    Public Sub RaiseProgress(ByVal Max As Integer, ByVal Val As Integer, ByVal Text As String) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.RaiseProgress
        ' Max 100 and Val 40 show the bar at 40 of 100 with Text; Val 100, or Max 0, hides it and
        ' empties the label.
        If Max <= 0 OrElse Val >= Max Then
            prgMain.Visible = False
            lblStatus.Text = ""
        Else
            prgMain.Style = ProgressBarStyle.Continuous
            prgMain.Maximum = Max
            ' A negative Val is shown as 0, since ProgressBar.Value throws for values outside
            ' Minimum to Maximum.
            prgMain.Value = Math.Max(0, Math.Min(Val, Max))
            prgMain.Visible = True
            lblStatus.Text = Text
        End If
        ' Lets the window repaint and handle input while Core works on this thread; other
        ' handlers, such as a click that cancels, can run inside this call.
        Application.DoEvents()
    End Sub

    Public Sub CancelCurrentOperation() Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.CancelCurrentOperation
        ' Only sets the flag; Core learns of it on its next five-argument RaiseProgress.
        iCancelRequested = True
    End Sub

    ''' <summary>The example has no modules of its own to start; it says so.</summary>
    Public Sub RunModule(ByVal Key As String) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.RunModule
        MsgBox("Modul """ & Key & """ není součástí tohoto příkladu.", MsgBoxStyle.Information)
    End Sub

    Public Function ExistsFormType(ByVal Type As System.Type) As Boolean Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.ExistsFormType
        ' Looks through every open form of the application, not just those given to AddForm, and
        ' matches the exact type only, so a subclass does not count.
        For Each f As Form In Application.OpenForms
            If f.GetType Is Type Then Return True
        Next
        Return False
    End Function

    Public Sub ActivateForm(ByVal Type As System.Type) Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.ActivateForm
        ' Activates the first open form of exactly that type; when none is open, nothing happens.
        For Each f As Form In Application.OpenForms
            If f.GetType Is Type Then
                f.Activate()
                Exit Sub
            End If
        Next
    End Sub

    Public ReadOnly Property GetMenuTree() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar Implements Core.NETCore.UserInterface.IxlezaInterface_MainForm.GetMenuTree
        Get
            Return iMenu
        End Get
    End Property

#End Region

End Class
