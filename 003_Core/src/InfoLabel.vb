''' <summary>
''' A user control that shows a one-line coloured message banner with a localized prefix and an icon
''' chosen by severity type, plus an optional unlock button. Text, type and key live in private
''' fields. SetInfoText, ResetInfoText and the InfoType setter each restyle the display through
''' Generate. Clicking the label raises InfoClick with the current key, and the unlock button raises
''' OnUlock.
''' </summary>
Public Class InfoLabel
    Private iInfoText As String = ""
    Private iInfoType As InfoLabelType = InfoLabelType.INFO
    Private iInfoKey As String = ""
    Private Loaded As Boolean = False
#Region "Designer"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' Spouteci text pro informace
    ''' </summary>
    Public ReadOnly Property InfoText As String
        Get
            Return iInfoText
        End Get
    End Property

    ''' <summary>
    ''' Nastavi InfoText
    ''' </summary>
    ''' <param name="InfoText">Pri prazdnem stringu se InfoHead vymaze</param>
    Public Sub SetInfoText(ByVal InfoText As String, Optional ByVal Heigth As Integer = 0)
        iInfoText = InfoText
        ' Empty text also clears the key, so a later click on the label raises InfoClick with an
        ' empty key.
        If InfoText = "" Then InfoKey = ""
        Generate()
        ' Shown even for empty text; Generate has then applied the blank white style, so a plain
        ' strip stays visible.
        Me.Visible = True
        Loaded = True
    End Sub

    Public Sub ResetInfoText()
        iInfoText = ""
        InfoKey = ""
        Generate()
        ' Unlike SetInfoText(""), this hides the control after applying the blank style.
        Me.Visible = False
        Loaded = True

    End Sub

    Public Property InfoKey() As String
        Get
            Return iInfoKey
        End Get
        Set(ByVal value As String)
            ' Setting the key does not call Generate; it only changes what InfoClick reports.
            iInfoKey = value
        End Set
    End Property

    ''' <summary>
    ''' Typ sample infa
    ''' </summary>
    Public Property InfoType() As InfoLabelType
        Get
            Return iInfoType
        End Get
        Set(ByVal value As InfoLabelType)
            iInfoType = value
            ' The new type shows at once only when text is set; with empty InfoText, Generate
            ' takes the blank branch.
            Generate()
            Loaded = True
        End Set
    End Property

    ''' <summary>
    ''' Vygeneruje InfoLabel
    ''' </summary>
    Private Sub [Generate]()

        ' With non-empty text, the label shows the type's localized prefix, a space, then the
        ' text.
        If InfoText <> "" Then
            Me.Visible = True
            ' A value outside the four members matches no Case, so the previous colours, icon and
            ' text are kept.
            Select Case iInfoType
                Case InfoLabelType.CRITICAL
                    Me.LblInfo.Text = Translator.LocalizedStringByKey("<LS:2304#>") & " " & iInfoText
                    pnInfo.BackColor = Color.Salmon
                    Me.LblInfo.Appearance.ForeColor = Color.White
                    Me.LblInfo.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    Me.LblInfo.Appearance.Image = My.Resources.Warning_16
                Case InfoLabelType.INFO
                    Me.LblInfo.Text = Translator.LocalizedStringByKey("<LS:2305#>") & " " & iInfoText
                    pnInfo.BackColor = Color.LemonChiffon
                    Me.LblInfo.Appearance.ForeColor = Color.Black
                    Me.LblInfo.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    Me.LblInfo.Appearance.Image = My.Resources.Info_16
                Case InfoLabelType.WARNING
                    Me.LblInfo.Text = Translator.LocalizedStringByKey("<LS:2306#>") & " " & iInfoText
                    pnInfo.BackColor = Color.Crimson
                    Me.LblInfo.Appearance.ForeColor = Color.White
                    Me.LblInfo.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    Me.LblInfo.Appearance.Image = My.Resources.Warning_16
                Case InfoLabelType.LOCK
                    Me.LblInfo.Text = Translator.LocalizedStringByKey("<LS:2307#>") & " " & iInfoText
                    pnInfo.BackColor = Color.LemonChiffon
                    Me.LblInfo.Appearance.ForeColor = Color.Black
                    Me.LblInfo.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                    Me.LblInfo.Appearance.Image = My.Resources.Secure
            End Select
        Else
            ' Empty text gives a neutral state: white panel, gray left-aligned text, no icon.
            Me.LblInfo.Text = ""
            pnInfo.BackColor = Color.White
            Me.LblInfo.Appearance.ForeColor = Color.Gray
            Me.LblInfo.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            Me.LblInfo.Appearance.Image = Nothing
        End If
    End Sub

    Private Sub InfoLabel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

            ' Any resize snaps the height back to 22 pixels; the width is left as requested.
            Me.Height = 22

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Typy InfoLabel
    ''' </summary>
    Public Enum InfoLabelType As Integer
        ''' <summary>
        ''' INFO starts at 1, so WARNING is 2, CRITICAL 3 and LOCK 4; the default value 0 matches no
        ''' member.
        ''' </summary>
        INFO = 1
        WARNING
        CRITICAL
        LOCK
    End Enum

    Public Event InfoClick(ByVal Key As String)
    Private Sub LblInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInfo.Click
        ' Passes the key set through InfoKey, so handlers can tell which message was clicked.
        RaiseEvent InfoClick(iInfoKey)
    End Sub

    Public Property UnlockButton() As Boolean
        Get
            Return pnUnlock.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Independent of InfoType: a LOCK message does not show the unlock panel unless this
            ' is also set.
            pnUnlock.Visible = value
        End Set
    End Property

    Public Event OnUlock()
    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        RaiseEvent OnUlock()
    End Sub

End Class
