<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AX_Zamek
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtStatus As Infragistics.Win.UltraWinEditors.UltraTextEditor
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Lock")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Unlock")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Info")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtStatus = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtStatus
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Me.txtStatus.Appearance = Appearance1
        Me.txtStatus.AutoSize = False
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.BorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Appearance2.Image = My.Resources.Resources.Document_Secure
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance2
        EditorButton1.ButtonStyle = CType(17, Infragistics.Win.UIElementButtonStyle)
        EditorButton1.Key = "Lock"
        Appearance3.Image = My.Resources.Resources.Document
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton2.Appearance = Appearance3
        EditorButton2.ButtonStyle = CType(17, Infragistics.Win.UIElementButtonStyle)
        EditorButton2.Key = "Unlock"
        Appearance4.Image = My.Resources.Resources.DocInfo16
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton3.Appearance = Appearance4
        EditorButton3.ButtonStyle = CType(17, Infragistics.Win.UIElementButtonStyle)
        EditorButton3.Key = "Info"
        Me.txtStatus.ButtonsRight.Add(EditorButton1)
        Me.txtStatus.ButtonsRight.Add(EditorButton2)
        Me.txtStatus.ButtonsRight.Add(EditorButton3)
        Me.txtStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStatus.Location = New System.Drawing.Point(2, 2)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(146, 22)
        Me.txtStatus.TabIndex = 287
        Me.txtStatus.Tag = "<LS:2360#>"
        Me.txtStatus.Text = "<nenačteno>"
        '
        'AX_Zamek
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtStatus)
        Me.MaximumSize = New System.Drawing.Size(0, 26)
        Me.MinimumSize = New System.Drawing.Size(150, 26)
        Me.Name = "AX_Zamek"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(150, 26)
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
