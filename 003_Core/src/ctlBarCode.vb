''' <summary>
''' Text box for scanner-style barcode entry. On Enter it remembers the current input language and
''' switches to en-US, and on Leave it restores that language. Once the control is loaded, the
''' parent form's language changes are hooked so it refuses cultures other than en-US until it
''' starts closing. Key handling builds the code: the first key after a finished read clears the
''' box, digit keys are appended by hand, and Enter raises BarCodeReaded with the text and arms the
''' next clear. SetImages shows the state as an icon.
''' </summary>
Public Class ctlBarCode

    ''' <summary>
    ''' Assigned from ParentForm in Load; being WithEvents, its closing, load and language handlers
    ''' attach only then.
    ''' </summary>
    Private WithEvents PForm As Windows.Forms.Form
    Private CurLang As Windows.Forms.InputLanguage
    ''' <summary>
    ''' True once the parent form starts closing, which lifts the language veto; reset on the
    ''' parent's Load.
    ''' </summary>
    Private FrmClose As Boolean = False
    Delegate Sub BarCodeReadedEventHandler(ByVal BarCode As String)
    Public Event BarCodeReaded As BarCodeReadedEventHandler
    ''' <summary>
    ''' True means the next key press starts a new code by clearing the box. It is set by Enter or
    ''' by the text becoming empty.
    ''' </summary>
    Private ReadyToNextInput As Boolean = True
    Public Property BarCodeBox() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Get
            Return TxtBarCode
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinEditors.UltraTextEditor)
            TxtBarCode = Value
        End Set
    End Property
    Public Property BarCode() As String
        Get
            Return Me.TxtBarCode.Text
        End Get
        Set(ByVal Value As String)
            Me.TxtBarCode.Text = Value
        End Set
    End Property
    Private Sub TxtBarCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarCode.Enter
        SetImages()

        CurLang = Windows.Forms.InputLanguage.CurrentInputLanguage
        Me.SetEngLang()
    End Sub
    Private Sub TxtBarCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarCode.GotFocus
        SetImages()
    End Sub
    Private Sub TxtBarCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarCode.KeyDown
        If ReadyToNextInput Then
            ' The clear happens before the Return check, so Enter on an already finished read also
            ' empties the box.
            Me.TxtBarCode.Text = ""
            ReadyToNextInput = False
        End If

        If e.KeyData = Windows.Forms.Keys.Return Then
            Exit Sub
        End If

        ' Key codes 48 to 58 cover the top-row digits. The character is appended directly, and the
        ' key press is suppressed so the editor does not insert it a second time; other keys get
        ' default handling.
        If (e.KeyValue >= 48 And e.KeyValue <= 58) Then
            Me.TxtBarCode.Text &= Chr(e.KeyValue)
            e.SuppressKeyPress = True
        End If

        ' Keeps the caret after the appended text.
        Me.TxtBarCode.SelectionStart = Me.TxtBarCode.Text.Length
        SetImages()
    End Sub
    Private Sub TxtBarCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBarCode.KeyPress
        ' Return is not suppressed in KeyDown, so it reaches here and ends the read. For example,
        ' keys 1, 2, 3 and Enter raise the event with "123".
        If Asc(e.KeyChar) = Windows.Forms.Keys.Enter Then
            Me.ReadyToNextInput = True
            RaiseEvent BarCodeReaded(Me.TxtBarCode.Text)
        End If

        SetImages()
    End Sub
    Private Sub TxtBarCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarCode.Leave
        SetImages()

        SetCurLang()
    End Sub
    Private Sub TxtBarCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarCode.LostFocus
        SetImages()
    End Sub
    Private Sub TxtBarCode_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarCode.SizeChanged
        Me.Height = Me.TxtBarCode.Height
    End Sub
    Private Sub TxtBarCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarCode.ValueChanged
        If Me.TxtBarCode.Text = "" Then
            Me.ReadyToNextInput = True
        End If
    End Sub
    ''' <summary>
    ''' An arrow marks an unfinished read; otherwise the icon depends on whether this control has an
    ''' active child control.
    ''' </summary>
    Private Sub SetImages()
        If Not Me.ReadyToNextInput Then
            Me.TxtBarCode.Appearance.Image = My.Resources.arrow_left
        ElseIf Me.ActiveControl Is Nothing Then
            Me.TxtBarCode.Appearance.Image = My.Resources.Zobrazit_16
        Else
            Me.TxtBarCode.Appearance.Image = My.Resources.OKBlue_16
        End If
    End Sub
    Public Sub New()
        InitializeComponent()

        SetImages()

        Me.TxtBarCode.Focus()
    End Sub
    Private Sub PForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles PForm.FormClosing
        FrmClose = True
    End Sub
    ''' <summary>
    ''' Language switches are allowed while the parent is closing; at any other time only en-US is
    ''' accepted.
    ''' </summary>
    Private Sub ParntForm_InputLanguageChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.InputLanguageChangingEventArgs) Handles PForm.InputLanguageChanging
        If FrmClose = True Then
            e.Cancel = False
            Exit Sub
        End If
        If e.Culture.Name = "en-US" Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub ctlBarCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.PForm = Me.ParentForm
    End Sub
    Public Sub SetEngLang()
        ' Takes the first installed en-US layout; if none is installed, the language stays as it
        ' was.
        For Each lang As Windows.Forms.InputLanguage In Windows.Forms.InputLanguage.InstalledInputLanguages
            If lang.Culture.Name = "en-US" Then
                Windows.Forms.InputLanguage.CurrentInputLanguage = lang
                Exit Sub
            End If
        Next
    End Sub
    Public Sub SetCurLang()
        Windows.Forms.InputLanguage.CurrentInputLanguage = CurLang
    End Sub
    Private Sub PForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles PForm.Load
        FrmClose = False
    End Sub
End Class
