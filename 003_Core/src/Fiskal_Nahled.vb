''' <summary>
''' Used by its caller (Printing.Print.Preview*OnFiskal_FM520): shows a fiscal receipt as the
''' fiscal printer would print it, i.e. the preview text in a fixed-width font.
''' </summary>
Public Class Fiskal_Nahled
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the receipt text passed to the constructor; it is read-only, so the shown text can
    ''' only be set there.
    ''' </summary>
    Friend WithEvents txtNahled As System.Windows.Forms.TextBox
    Friend WithEvents btnZavrit As System.Windows.Forms.Button

    Public Sub New(ByVal NahledText As String)
        Me.txtNahled = New System.Windows.Forms.TextBox()
        Me.btnZavrit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.txtNahled.Multiline = True
        Me.txtNahled.ReadOnly = True
        Me.txtNahled.ScrollBars = System.Windows.Forms.ScrollBars.Both
        ' Turning off WordWrap, with both scroll bars, keeps each receipt line on one row, and the
        ' monospace font below keeps the columns aligned.
        Me.txtNahled.WordWrap = False
        Me.txtNahled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNahled.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 10)
        Me.txtNahled.BackColor = System.Drawing.Color.White
        Me.txtNahled.Name = "txtNahled"
        Me.btnZavrit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnZavrit.Text = "Zavřít"
        Me.btnZavrit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnZavrit.Name = "btnZavrit"
        Me.ClientSize = New System.Drawing.Size(420, 600)
        Me.Controls.Add(Me.txtNahled)
        Me.Controls.Add(Me.btnZavrit)
        ' Close is both the Accept and the Cancel button, so Enter, Esc and a click all close the
        ' dialog with OK.
        Me.AcceptButton = Me.btnZavrit
        Me.CancelButton = Me.btnZavrit
        Me.Name = "Fiskal_Nahled"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Náhled účtenky"
        Me.ResumeLayout(False)
        ' Appending "" turns a Nothing argument into an empty string.
        Me.txtNahled.Text = NahledText & ""
        Me.txtNahled.Select(0, 0)
    End Sub

    Public ReadOnly Property NahledText As String
        Get
            ' Returns what the box holds, so a Nothing argument reads back as "".
            Return Me.txtNahled.Text
        End Get
    End Property
End Class
