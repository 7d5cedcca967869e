' A caption bar control that shows a caption, a description and an image. Its options button takes
' its popup menu from an Infragistics toolbar manager by key. Another button detaches the host
' form from its MDI parent. The manager and key are set first; the popup is attached only when the
' parent form raises Shown, which the WithEvents field pf tracks as the control's parent changes.
' Load and Resize keep the detach button enabled only while the host form is an MDI child.
Option Strict Off

Imports System.Windows.Forms

Public Class IxlezaCaptionForm
    Implements Infragistics.Shared.IUltraComponent

    Public Property OptionsVisible As Boolean
        Get
            Return btnOptions.Visible
        End Get
        Set(value As Boolean)
            btnOptions.Visible = value
            lblSpliter2.Visible = value
        End Set
    End Property
    Private WithEvents iOptionsToolbarManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Property OptionsToolbarManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
        Get
            Return iOptionsToolbarManager
        End Get
        Set(value As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
            iOptionsToolbarManager = value
        End Set
    End Property
    Private iOptionsToolbarMenuKey As String = ""
    Property OptionsToolbarMenuKey As String
        Get
            Return iOptionsToolbarMenuKey
        End Get
        Set(value As String)
            iOptionsToolbarMenuKey = value
            ' An empty key skips validation. At design time, a missing manager or unknown key
            ' shows a message and clears the key. At run time the key is kept as given, and
            ' SetContextMenu checks it again before use.
            If value.Length > 0 Then
                If OptionsToolbarManager Is Nothing Then
                    If DesignMode Then
                        MsgBox("Vlastnost OptionsToolbarManager není nastavena.", vbInformation)
                        iOptionsToolbarMenuKey = ""
                    End If
                ElseIf OptionsToolbarManager.Tools.Exists(value) = False Then
                    If DesignMode Then
                        MsgBox("Zadaný klíč neexistuje.", vbInformation)
                        iOptionsToolbarMenuKey = ""
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Storing the current ParentForm in the WithEvents field moves the Shown handler to the new
    ''' host form. The initializer on pf runs during construction.
    ''' </summary>
    Private Sub IxlezaCaptionForm_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged
        pf = Me.ParentForm
    End Sub
    Private WithEvents pf As Form = Me.ParentForm

    ''' <summary>
    ''' Runs when the host form is first shown, after its properties are applied. If the key does
    ''' not exist in the manager, btnOptions keeps whatever PopupItem it already had.
    ''' </summary>
    Private Sub SetContextMenu() Handles pf.Shown
        If OptionsToolbarManager Is Nothing = False AndAlso OptionsToolbarManager.Tools.Exists(iOptionsToolbarMenuKey) Then
            btnOptions.PopupItem = OptionsToolbarManager.Tools(iOptionsToolbarMenuKey)
        End If
    End Sub

    ''' <summary>
    ''' btnFly is enabled only for MDI children, since its click does nothing else. Without a parent
    ''' form the state is left unchanged, and any exception is ignored.
    ''' </summary>
    Private Sub IxlezaCaption_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If Me.ParentForm IsNot Nothing Then
                If Me.ParentForm.MdiParent IsNot Nothing Then
                    btnFly.Enabled = True
                Else
                    btnFly.Enabled = False
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub IxlezaCaption_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The height is pinned at 32 on every resize. The MDI check is repeated because the host's
        ' MDI state can change after Load.
        Me.Height = 32
        Try
            If Me.ParentForm IsNot Nothing Then
                If Me.ParentForm.MdiParent IsNot Nothing Then
                    btnFly.Enabled = True
                Else
                    btnFly.Enabled = False
                End If
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' A Form is stored directly. Any other object has its ParentForm read late-bound, which Option
    ''' Strict Off allows. Nothing leaves sForm unchanged.
    ''' </summary>
    Public Sub Init(ByVal Src As Object)
        If Src IsNot Nothing Then
            If TypeOf Src Is Form Then
                sForm = CType(Src, Form)
            Else
                sForm = CType(Src.ParentForm, Form)
            End If
        End If
    End Sub
    Property Caption() As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal value As String)
            lblCaption.Text = value
        End Set
    End Property
    Property Description() As String
        Get
            Return lblDesc.Text
        End Get
        Set(ByVal value As String)
            lblDesc.Text = value
            ' The separator label appears only when there is description text.
            If value.Length = 0 Then
                lbSplitter.Visible = False
            Else
                lbSplitter.Visible = True
            End If
        End Set
    End Property
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Brings the form stored by Init to the front, then closes the host form. It does nothing
        ' if Init never set sForm.
        If sForm IsNot Nothing Then
            sForm.Activate()
            sForm.BringToFront()
            sForm.Show()

            Me.ParentForm.Close()
        End If
    End Sub
    Public Property ViewBackButtonControl As Boolean
        Get

        End Get
        Set(value As Boolean)

        End Set
    End Property
    Public Property ViewCaption() As Boolean
        Get
            Return lblCaption.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Both labels are toggled together, but the getter reports only the caption label.
            lblCaption.Visible = value
            lblDesc.Visible = value
        End Set
    End Property
    Public Property ViewImage() As Boolean
        Get
            Return imgImage.Visible
        End Get
        Set(ByVal value As Boolean)
            imgImage.Visible = value
        End Set
    End Property
    Public Property Image() As Image
        Get
            Return imgImage.Image
        End Get
        Set(ByVal value As Image)
            imgImage.Image = value
        End Set
    End Property

    ''' <summary>
    ''' The form set by Init and used by btnBack_Click.
    ''' </summary>
    Dim sForm As Form = Nothing
    Public Sub New()

        InitializeComponent()

        SetLayout()
    End Sub
    Private Sub SetLayout()
    End Sub

    Private Sub btnFly_Click(sender As Object, e As EventArgs) Handles btnFly.Click
        If Me.ParentForm IsNot Nothing Then
            If Me.ParentForm.MdiParent IsNot Nothing Then
                Me.ParentForm.MdiParent = Nothing
            End If
        End If

    End Sub


    Private Sub btnLock_Click(sender As Object, e As EventArgs)
        Try
            If Me.ParentForm IsNot Nothing Then
                ' On failure, the error text with the method name goes to the private event list
                ' when the user's interface type is Events; otherwise it is shown in a message
                ' box.
                NETCore.UserInterface.MainForm.GetNew.AddForm(Me.ParentForm)
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, vbExclamation)
            End If
        End Try
    End Sub
    Public Property ViewFormControlButtons As Boolean
        Get
            Return pnFormButtons.Visible
        End Get
        Set(value As Boolean)
            pnFormButtons.Visible = value
        End Set
    End Property

    Public Property DesignerChangeNotificationsEnabled As Boolean Implements Infragistics.Shared.IUltraComponent.DesignerChangeNotificationsEnabled
        Get
            ' Always returns True, and the setter ignores its value.
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property
End Class
