' A user control that pairs a text label with a button and re-raises the button's click as its own
' parameterless OnButtonclick event. The ColorScheme setter recolors a background panel from one
' of four fixed palettes. The text, appearance and height properties hold no state of their own
' and read and write the child controls directly.
Imports Infragistics.Win
Public Class DescButtonVertical
    Public Enum ColorSchemes
        Yelow = 1
        Green = 2
        Red = 3
        Blue = 4
    End Enum

    ''' <summary>
    ''' Backing field only. Initializing it to Yelow does not run the setter, so the panel keeps its
    ''' designer colors until ColorScheme is first assigned.
    ''' </summary>
    Private iColorScheme As ColorSchemes = ColorSchemes.Yelow

    Public Property ColorScheme() As ColorSchemes
        Get
            Return iColorScheme
        End Get
        Set(ByVal Value As ColorSchemes)
            iColorScheme = Value

            ' Each branch sets both back and border color. An integer cast outside 1 to 4 is
            ' stored but matches no case, so the previous colors stay.
            Select Case iColorScheme
                Case ColorSchemes.Yelow
                    pnColor.Appearance.BackColor = Color.FromArgb(255, 255, 192)
                    pnColor.Appearance.BorderColor = Color.FromArgb(255, 192, 128)
                Case ColorSchemes.Green
                    pnColor.Appearance.BackColor = Color.MintCream
                    pnColor.Appearance.BorderColor = Color.Lime
                Case ColorSchemes.Red
                    pnColor.Appearance.BackColor = Color.MistyRose
                    pnColor.Appearance.BorderColor = Color.Crimson
                Case ColorSchemes.Blue
                    pnColor.Appearance.BackColor = Color.AliceBlue
                    pnColor.Appearance.BorderColor = Color.RoyalBlue
            End Select
        End Set
    End Property

    Public Event OnButtonclick()

    ''' <summary>
    ''' Hosts subscribe to this control rather than to its child button. The sender and event
    ''' arguments are dropped, so handlers cannot tell which instance fired.
    ''' </summary>
    Private Sub btnClick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClick.Click
        RaiseEvent OnButtonclick()
    End Sub

    Public Property ButtonText() As String
        Get
            Return btnClick.Text
        End Get
        Set(ByVal Value As String)
            btnClick.Text = Value
        End Set
    End Property
    Public Property LabelText() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal Value As String)
            lblText.Text = Value
        End Set
    End Property
   
    ''' <summary>
    ''' Assigning replaces the label's whole Appearance object rather than merging individual
    ''' settings into it.
    ''' </summary>
    Public Property TextLabelAppearance() As Appearance
        Get
            Return lblText.Appearance
        End Get
        Set(ByVal Value As Appearance)
            lblText.Appearance = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposes the button's height in place of the width property of the horizontal variant. Only
    ''' the button is resized here, not the label.
    ''' </summary>
    Public Property ButtonHeight() As Integer
        Get
            Return btnClick.Height
        End Get
        Set(ByVal Value As Integer)
            btnClick.Height = Value
        End Set
    End Property
End Class
