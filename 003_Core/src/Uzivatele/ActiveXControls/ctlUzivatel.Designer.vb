Namespace Uzivatele.ActiveXControls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class ctlUzivatel
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents lblCaption As Infragistics.Win.Misc.UltraLabel
        Public WithEvents lblUzivatel As Infragistics.Win.UltraWinEditors.UltraTextEditor

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Get")
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Open")
            Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Clear")
            Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
            Me.lblUzivatel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
            Me.lblCaption = New Infragistics.Win.Misc.UltraLabel()
            CType(Me.lblUzivatel, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'lblUzivatel
            '
            Appearance1.BackColor = System.Drawing.Color.White
            Appearance1.BackColor2 = System.Drawing.Color.WhiteSmoke
            Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            Appearance1.BorderColor = System.Drawing.Color.Silver
            Me.lblUzivatel.Appearance = Appearance1
            Me.lblUzivatel.AutoSize = False
            Me.lblUzivatel.BackColor = System.Drawing.Color.White
            Me.lblUzivatel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            Appearance7.Image = Global.Core.My.Resources.Resources.Find_16
            Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
            Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
            EditorButton1.Appearance = Appearance7
            EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
            EditorButton1.Key = "Get"
            EditorButton1.Width = 24
            Appearance19.Image = Global.Core.My.Resources.Resources.Shortcut_16
            Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
            Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
            EditorButton2.Appearance = Appearance19
            EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
            EditorButton2.Key = "Open"
            EditorButton2.Width = 24
            Appearance17.Image = Global.Core.My.Resources.Resources.Delete
            Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
            Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
            EditorButton3.Appearance = Appearance17
            EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
            EditorButton3.Key = "Clear"
            EditorButton3.Width = 24
            Me.lblUzivatel.ButtonsRight.Add(EditorButton1)
            Me.lblUzivatel.ButtonsRight.Add(EditorButton2)
            Me.lblUzivatel.ButtonsRight.Add(EditorButton3)
            Me.lblUzivatel.Dock = System.Windows.Forms.DockStyle.Fill
            Me.lblUzivatel.Location = New System.Drawing.Point(90, 0)
            Me.lblUzivatel.Name = "lblUzivatel"
            Me.lblUzivatel.ReadOnly = True
            Me.lblUzivatel.Size = New System.Drawing.Size(480, 22)
            Me.lblUzivatel.TabIndex = 0
            Me.lblUzivatel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            '
            'lblCaption
            '
            Appearance18.TextHAlignAsString = "Right"
            Appearance18.TextVAlignAsString = "Middle"
            Me.lblCaption.Appearance = Appearance18
            Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Left
            Me.lblCaption.Location = New System.Drawing.Point(0, 0)
            Me.lblCaption.Name = "lblCaption"
            Me.lblCaption.Size = New System.Drawing.Size(90, 22)
            Me.lblCaption.TabIndex = 2
            Me.lblCaption.Tag = "<LS:866#>"
            Me.lblCaption.Text = "Jméno :"
            '
            'ctlUzivatel
            '
            Me.Controls.Add(Me.lblUzivatel)
            Me.Controls.Add(Me.lblCaption)
            Me.Name = "ctlUzivatel"
            Me.Size = New System.Drawing.Size(570, 22)
            CType(Me.lblUzivatel, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
