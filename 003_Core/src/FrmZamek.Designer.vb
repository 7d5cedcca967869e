Partial Class FrmZamek
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblUzivatel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmZamek))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblText = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblUzivatel = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDatum = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.Label1.Appearance = Appearance1
        Me.Label1.BackColorInternal = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(388, 134)
        Me.Label1.TabIndex = 0
        '
        'LblText
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.LblText.Appearance = Appearance2
        Me.LblText.BackColorInternal = System.Drawing.Color.White
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblText.Location = New System.Drawing.Point(68, 14)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(314, 32)
        Me.LblText.TabIndex = 1
        Me.LblText.Tag = "<LS:2367#>"
        Me.LblText.Text = "Doklad je uzamčen"
        '
        'Label3
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance3
        Me.Label3.BackColorInternal = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(70, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Tag = "<LS:2368#>"
        Me.Label3.Text = "Uživatel :"
        '
        'Label4
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance4
        Me.Label4.BackColorInternal = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(70, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 18)
        Me.Label4.TabIndex = 10
        Me.Label4.Tag = "<LS:2369#>"
        Me.Label4.Text = "Datum :"
        '
        'LblUzivatel
        '
        Appearance5.TextHAlignAsString = "Left"
        Me.LblUzivatel.Appearance = Appearance5
        Me.LblUzivatel.BackColorInternal = System.Drawing.Color.White
        Me.LblUzivatel.Location = New System.Drawing.Point(150, 66)
        Me.LblUzivatel.Name = "LblUzivatel"
        Me.LblUzivatel.Size = New System.Drawing.Size(228, 18)
        Me.LblUzivatel.TabIndex = 11
        Me.LblUzivatel.Text = "---"
        '
        'LblDatum
        '
        Appearance6.TextHAlignAsString = "Left"
        Me.LblDatum.Appearance = Appearance6
        Me.LblDatum.BackColorInternal = System.Drawing.Color.White
        Me.LblDatum.Location = New System.Drawing.Point(150, 86)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(228, 18)
        Me.LblDatum.TabIndex = 12
        Me.LblDatum.Text = "---"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(310, 146)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 331
        Me.BtnStorno.Tag = "<LS:2370#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'FrmZamek
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(398, 180)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.LblDatum)
        Me.Controls.Add(Me.LblUzivatel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblText)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmZamek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uzamčení záznamu"
        Me.ResumeLayout(False)

    End Sub
End Class
