''' <summary>
''' Shows a progress window with a caption and description. When it is given a MultitaskProgress, it
''' also mirrors that source's items in a list view by handling its add, change and clear events.
''' Cancelling works by polling: the Storno button only sets a flag. A caller reads that flag
''' through a SetInfo overload that has a Cancel argument, which also resets the flag and re-enables
''' the button. Closing the window by the user hides it instead of disposing it.
''' </summary>
Public Class FrmProgress

    Sub New(ByVal Tasks As NETCore.UserInterface.MultitaskProgress, ByVal AllowCancel As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iTasks = Tasks
        iAllowCancel = AllowCancel
        Panel_Cancel.Visible = AllowCancel

        ' The taller size leaves room for lstTasks, which lists one row per task item.
        Me.Size = New Drawing.Size(530, 350)
        lstTasks.Visible = True

    End Sub

    Sub New(ByVal AllowCancel As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iTasks = Nothing
        iAllowCancel = AllowCancel
        Panel_Cancel.Visible = AllowCancel

        ' With no task source the list is hidden and the form shrinks to a strip for the labels
        ' and the optional cancel panel; iTasks stays Nothing, so no item events arrive.
        Me.Size = New Drawing.Size(530, 80)
        lstTasks.Visible = False

    End Sub

    Private iAllowCancel As Boolean = False
    Private iCanceled As Boolean = False
    Private WithEvents iTasks As NETCore.UserInterface.MultitaskProgress = Nothing
    Public ReadOnly Property Multitask() As NETCore.UserInterface.MultitaskProgress
        Get
            Return iTasks
        End Get
    End Property
    Public Sub SetInfo(ByVal Caption As String, ByVal Desc As String, ByVal Text As String, ByRef Cancel As Boolean)
        lblCaption.Text = Caption
        lblDescription.Text = Desc
        ' A pending cancel is reported once: the flag is cleared after reading, so the next call
        ' returns False unless Storno is pressed again.
        Cancel = iCanceled
        If iCanceled Then
            iCanceled = False
            BtnStorno.Enabled = True
        End If
    End Sub
    Public Sub SetInfo(ByRef Cancel As Boolean)
        Cancel = iCanceled
        If iCanceled Then
            iCanceled = False
            BtnStorno.Enabled = True
        End If
    End Sub
    Public Sub SetInfo(ByVal Caption As String, ByVal Desc As String, ByVal Text As String)
        lblCaption.Text = Caption
        lblDescription.Text = Desc
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const CS_DROPSHADOW As Long = &H20000
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds the drop-shadow class style to the window class when the handle is created.
            cp.ClassStyle = CInt(cp.ClassStyle Or CS_DROPSHADOW)
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Closing by the user never disposes the form: it is only hidden, so the same instance can be
    ''' shown again and its state survives.
    ''' </summary>
    Private Sub FrmProgress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub iTasks_ItemChanged(ByVal Item As NETCore.UserInterface.MultitaskProgressItem) Handles iTasks.ItemChanged
        ' Item.Key must match the key used when the row was added; SubItems(1) holds the progress
        ' value, and at 100 the icon switches to the OK image.
        lstTasks.Items(Item.Key).SubItems(1).Value = Item.Value
        lstTasks.Items(Item.Key).BringIntoView()
        If Item.Value = 100 Then
            lstTasks.Items(Item.Key).Appearance.Image = My.Resources.OKBlue_16
        End If
        lstTasks.Refresh()
    End Sub

    Private Sub iTasks_ItemsAdded(ByVal Item As NETCore.UserInterface.MultitaskProgressItem) Handles iTasks.ItemsAdded
        ' Any exception here is swallowed, so a failing item is left out or only partly filled.
        Try
            Dim newItem As New Infragistics.Win.UltraWinListView.UltraListViewItem(Item.Key)
            lstTasks.Items.Add(newItem)
            newItem.Value = Item.Text
            newItem.SubItems(0).Value = Item.Desc
            newItem.SubItems(1).Value = Item.Value
            newItem.Appearance.Image = My.Resources.Zobrazit_16
        Catch
        End Try
    End Sub

    Private Sub iTasks_ItemsCleared() Handles iTasks.ItemsCleared
        lstTasks.Items.Clear()
    End Sub

    Private Sub BtnStorno_Click(sender As System.Object, e As System.EventArgs) Handles BtnStorno.Click
        ' The button stays disabled until a SetInfo call consumes the flag, so repeated clicks
        ' don't queue extra cancels.
        If Not iCanceled Then
            iCanceled = True
            BtnStorno.Enabled = False
        End If
    End Sub
End Class
